Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the M_RenovacaoMatricula9ano table.
''' </summary>
<Serializable()> _
Public Class RenovacaoMatricula9ano
    Inherits ActiveRecord(Of RenovacaoMatricula9ano)


#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema must be built before defaults are applied, because the default and load steps
    ''' work from its column list. MarkNew comes last so the first Save inserts.
    ''' </summary>
    Public Sub New()

        ' GetTableSchema keeps its own guard, so this call builds the table definition only on the
        ' first construction in the process. On later constructions it returns after checking
        ' IsSchemaInitialized.
        SetSQLProps()
        ' Starting values are applied through the private wrapper below. The key and column-value
        ' constructors go through the same wrapper, so all three constructors share one defaulting
        ' step.
        InitSetDefaults()
        ' The shared Insert builds its object with this constructor and calls Save without
        ' touching IsNew. The new-record state set here is what makes that Save an insert.
        MarkNew()

    End Sub


    ''' <summary>
    ''' This constructor skips SetDefaults. It applies database defaults only when
    ''' useDatabaseDefaults is True, so with False the new record starts with no defaults at all.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)

        ' This is the single setup call that every constructor in this class performs. It must
        ' come before anything that reads column definitions.
        SetSQLProps()

        ' With True, ForceDefaults replaces the SetDefaults step that the other constructors run
        ' through InitSetDefaults. With False, neither kind of default is applied.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        ' MarkNew runs after either branch. True and False both produce a record that saves as a
        ' new row, and they differ only in starting values.
        MarkNew()

    End Sub


    ''' <summary>
    ''' This is a private indirection over the inherited SetDefaults. The parameterless, key and
    ''' column-value constructors call it, and the Boolean constructor does not.
    ''' </summary>
    Private Sub InitSetDefaults()

        ' SetDefaults comes from ActiveRecord. Anything placed in this wrapper takes effect for
        ' the three constructors that call it, but not for New(useDatabaseDefaults).
        SetDefaults()

    End Sub


    ''' <summary>
    ''' Loads an existing row by primary key. MarkNew is not called, so the loaded record saves as
    ''' an update.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)

        ' The schema has to be in place before LoadByKey. PK_RenovacaoMatricula9 is the only
        ' column marked IsPrimaryKey, and keyID is matched against that column.
        SetSQLProps()
        ' Defaults are set before the load, so any column the load fills replaces its default
        ' value.
        InitSetDefaults()

        ' keyID is typed Object, but the key column is declared Int32. The value passed should be
        ' the integer key, for example 42 for the row whose PK_RenovacaoMatricula9 is 42.
        LoadByKey(keyID)

    End Sub


    ''' <summary>
    ''' Loads the row matching one column value. columnName should be one of the Columns strings.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

        ' This constructor uses the same schema-first order as the key constructor, because
        ' LoadByParam resolves columnName against the column list.
        SetSQLProps()
        InitSetDefaults()

        ' Pass a value from the Columns structure, such as Columns.Le, rather than the property
        ' name. Several column names differ from their properties, for example LE versus Le and
        ' ID_Curso versus Id_Curso.
        LoadByParam(columnName, columnValue)
    End Sub


#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' This method is Shared and Protected so that both the instance constructors and the Shared
    ''' Schema property can reach the builder through one name. It only forwards to the private
    ''' GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        ' No other work happens here. Any extra setup added to this method would run both on every
        ' construction and on the first access to Schema.
        GetTableSchema()

    End Sub


    ''' <summary>
    ''' This is the table definition that CreateQuery and every typed column property read from. All
    ''' of them go through this getter, not through BaseSchema directly, so none of them sees an
    ''' unbuilt schema.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table

        Get

            ' The schema is built lazily on first access, so static callers such as CreateQuery
            ' and the typed column properties work before any instance exists.
            If BaseSchema Is Nothing Then
                ' On the first static use of the class this triggers the full GetTableSchema
                ' build. That covers calls such as CreateQuery or SexoColumn made before any
                ' record is constructed.
                SetSQLProps()
            End If

            ' Once the definition has been built, BaseSchema holds it and this property returns
            ' that same table object on each later call.
            Return BaseSchema

        End Get

    End Property


    ''' <summary>
    ''' The definition of the M_RenovacaoMatricula9ano table is written entirely in code, with 44
    ''' columns in a fixed order. The database is not asked for its layout. The result is published
    ''' to BaseSchema and then registered with the provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        ' The guard stops the table definition from being rebuilt and registered again on every
        ' construction.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tbl As TableSchema.Table
            ' The provider name must match a configured SubSonic provider, and it must be the same
            ' name used when the schema is registered below. Otherwise queries and the registered
            ' schema would point at different connections.
            tbl = New TableSchema.Table("M_RenovacaoMatricula9ano", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The collection starts empty and each Add below appends to it. The first column added
            ' sits at index 0 and the last, Sexo, at index 43.
            tbl.Columns = New TableSchema.TableColumnCollection()
            ' The dbo schema name is stored alongside the table name on the definition that the
            ' provider uses for this table.
            tbl.SchemaName = "dbo"
            '-- Column: Pk_RenovacaoMatricula9
            Dim Pk_RenovacaoMatricula9 As New TableSchema.TableColumn(tbl)
            ' Local variable names in these blocks follow the property names, while ColumnName
            ' holds the database spelling. Here they differ in case, Pk_ against PK_.
            With Pk_RenovacaoMatricula9
                .ColumnName = "PK_RenovacaoMatricula9"
                ' Int32 is the type that the Pk_RenovacaoMatricula9 property reads back as a plain
                ' Integer.
                .DataType = DbType.Int32
                ' Every non-text column in this table declares MaxLength 0. Only the AnsiString
                ' columns carry a real length.
                .MaxLength = 0
                ' The database assigns this key on insert, which is why Insert never sets it and
                ' Update must receive it.
                .AutoIncrement = True
                ' This is the only IsNullable False in the table, and the other 43 columns allow
                ' NULL. Of those, the 18 Integer, Boolean and DateTime ones each get a HasValue
                ' property, and the 25 text ones get none.
                .IsNullable = False
                ' As the single key column, this is the column LoadByKey matches keyID against. It
                ' also names the row that the shared Update writes to.
                .IsPrimaryKey = True
                .IsForeignKey = False
                ' This column is not read-only, which is what lets the shared Update assign the
                ' key from its first parameter before saving.
                .IsReadOnly = False
                tbl.Columns.Add(Pk_RenovacaoMatricula9)
            End With

            '-- Column: Fk_Matricula
            Dim Fk_Matricula As New TableSchema.TableColumn(tbl)
            With Fk_Matricula
                ' The schema does not declare this as a foreign key, despite the FK_ prefix. The
                ' same is true of every other column in this table.
                .ColumnName = "FK_Matricula"
                ' This column is Int32 and nullable, so the Fk_Matricula property reads it as
                ' Nullable(Of Integer) and then applies its 0 fallback.
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                ' Because NULL is allowed, this column has three states: NULL, zero and other
                ' values. The property alone shows only two of them.
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Fk_Matricula)
            End With

            '-- Column: Transita
            Dim Transita As New TableSchema.TableColumn(tbl)
            ' Boolean is written in brackets because it is a Visual Basic keyword used here as a
            ' member name. The same escape appears on each Boolean column in this table.
            With Transita
                .ColumnName = "Transita"
                .DataType = DbType.[Boolean]
                .MaxLength = 0
                .AutoIncrement = False
                ' A nullable Boolean column holds NULL, False or True. The Transita getter folds
                ' NULL into False.
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Transita)
            End With

            '-- Column: Fk_EncarregadoEducacao
            Dim Fk_EncarregadoEducacao As New TableSchema.TableColumn(tbl)
            ' Only the case of the prefix differs between the local name and the column name
            ' FK_EncarregadoEducacao.
            With Fk_EncarregadoEducacao
                .ColumnName = "FK_EncarregadoEducacao"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                ' This column is nullable like FK_Matricula, so the property pair for it is the
                ' same: a 0 fallback and a HasValue companion.
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Fk_EncarregadoEducacao)
            End With

            '-- Column: NomeEE
            Dim NomeEE As New TableSchema.TableColumn(tbl)
            With NomeEE
                .ColumnName = "NomeEE"
                ' AnsiString maps to non-Unicode text. The 255 limit here matches the other
                ' free-text columns; EMRDesc is limited to 50, and LE and Disc1 to Disc3 are
                ' limited to 20.
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                ' This is the first text column. It is added fifth, which puts it at index 4 for
                ' NomeEEColumn.
                tbl.Columns.Add(NomeEE)
            End With

            '-- Column: Morada
            Dim Morada As New TableSchema.TableColumn(tbl)
            ' Text columns such as this one have no fallback value and no HasValue property. Their
            ' getters pass the stored value straight through.
            With Morada
                .ColumnName = "Morada"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Morada)
            End With

            '-- Column: IDCodigoPostal
            Dim IDCodigoPostal As New TableSchema.TableColumn(tbl)
            ' This Int32 column is nullable, so its property follows the same 0-for-NULL rule as
            ' FK_Matricula.
            With IDCodigoPostal
                .ColumnName = "IDCodigoPostal"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(IDCodigoPostal)
            End With

            '-- Column: Telefone
            Dim Telefone As New TableSchema.TableColumn(tbl)
            ' Telefone has the standard 255 limit. Telemovel, added much later, is declared the
            ' same way.
            With Telefone
                .ColumnName = "Telefone"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Telefone)
            End With

            '-- Column: Emr_Unused
            Dim Emr_Unused As New TableSchema.TableColumn(tbl)
            ' The database name is EMR_Unused while the local name and property are Emr_Unused.
            ' Code has to use the Columns value to reach this column by name.
            With Emr_Unused
                .ColumnName = "EMR_Unused"
                .DataType = DbType.[Boolean]
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Emr_Unused)
            End With

            '-- Column: EMRDesc
            Dim EMRDesc As New TableSchema.TableColumn(tbl)
            ' EMRDesc is the only column declared with a 50-character limit.
            With EMRDesc
                .ColumnName = "EMRDesc"
                .DataType = DbType.AnsiString
                .MaxLength = 50
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(EMRDesc)
            End With

            '-- Column: Id_Curso
            Dim Id_Curso As New TableSchema.TableColumn(tbl)
            ' The database name is ID_Curso, which differs in case from the Id_Curso property.
            With Id_Curso
                .ColumnName = "ID_Curso"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Id_Curso)
            End With

            '-- Column: Le
            Dim Le As New TableSchema.TableColumn(tbl)
            ' The database spells this column LE, in upper case, and the property spells it Le.
            With Le
                .ColumnName = "LE"
                .DataType = DbType.AnsiString
                ' LE, Disc1, Disc2 and Disc3 are the four columns declared with the 20-character
                ' limit.
                .MaxLength = 20
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Le)
            End With

            '-- Column: Disc1
            Dim Disc1 As New TableSchema.TableColumn(tbl)
            ' Disc1 to Disc3 are three identical 20-character text columns, added in sequence at
            ' indexes 12 to 14.
            With Disc1
                .ColumnName = "Disc1"
                .DataType = DbType.AnsiString
                .MaxLength = 20
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Disc1)
            End With

            '-- Column: Disc2
            Dim Disc2 As New TableSchema.TableColumn(tbl)
            With Disc2
                .ColumnName = "Disc2"
                .DataType = DbType.AnsiString
                .MaxLength = 20
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Disc2)
            End With

            '-- Column: Disc3
            Dim Disc3 As New TableSchema.TableColumn(tbl)
            With Disc3
                .ColumnName = "Disc3"
                .DataType = DbType.AnsiString
                .MaxLength = 20
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Disc3)
            End With

            '-- Column: MudarEscola
            Dim MudarEscola As New TableSchema.TableColumn(tbl)
            ' MudarEscola is a Boolean column. MudarEscola1 to MudarEscola5 are text columns, so
            ' the shared prefix does not mean a shared type.
            With MudarEscola
                .ColumnName = "MudarEscola"
                .DataType = DbType.[Boolean]
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MudarEscola)
            End With

            '-- Column: MudarEscola1
            Dim MudarEscola1 As New TableSchema.TableColumn(tbl)
            ' MudarEscola1 to MudarEscola4 are added in sequence here, at indexes 16 to 19.
            ' MudarEscola5 is not added with them.
            With MudarEscola1
                .ColumnName = "MudarEscola1"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MudarEscola1)
            End With

            '-- Column: MudarEscola2
            Dim MudarEscola2 As New TableSchema.TableColumn(tbl)
            With MudarEscola2
                .ColumnName = "MudarEscola2"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MudarEscola2)
            End With

            '-- Column: MudarEscola3
            Dim MudarEscola3 As New TableSchema.TableColumn(tbl)
            With MudarEscola3
                .ColumnName = "MudarEscola3"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MudarEscola3)
            End With

            '-- Column: MudarEscola4
            Dim MudarEscola4 As New TableSchema.TableColumn(tbl)
            With MudarEscola4
                .ColumnName = "MudarEscola4"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MudarEscola4)
            End With

            '-- Column: IDEscola
            Dim IDEscola As New TableSchema.TableColumn(tbl)
            ' This is an Int32 nullable column, with a 0 fallback and an IDEscolaHasValue
            ' companion.
            With IDEscola
                .ColumnName = "IDEscola"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(IDEscola)
            End With

            '-- Column: AnoLectivo
            Dim AnoLectivo As New TableSchema.TableColumn(tbl)
            ' AnoLectivo and AnoTurma are both Int32 and nullable. Each one reads 0 when NULL.
            With AnoLectivo
                .ColumnName = "AnoLectivo"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(AnoLectivo)
            End With

            '-- Column: AnoTurma
            Dim AnoTurma As New TableSchema.TableColumn(tbl)
            With AnoTurma
                .ColumnName = "AnoTurma"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(AnoTurma)
            End With

            '-- Column: TipoEE
            Dim TipoEE As New TableSchema.TableColumn(tbl)
            ' TipoEE is an Int32 column, even though the text columns around it in the row
            ' describe the same party.
            With TipoEE
                .ColumnName = "TipoEE"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(TipoEE)
            End With

            '-- Column: CreatedOn
            Dim CreatedOn As New TableSchema.TableColumn(tbl)
            ' A DateTime column has no length. Its getter substitutes 1900-01-01 for NULL rather
            ' than 0 or False.
            With CreatedOn
                .ColumnName = "CreatedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(CreatedOn)
            End With

            '-- Column: CreatedBy
            Dim CreatedBy As New TableSchema.TableColumn(tbl)
            ' CreatedBy and ModifiedBy are plain 255-character text columns. Nothing in this class
            ' fills them automatically; the shared Insert and Update copy them from their
            ' parameters.
            With CreatedBy
                .ColumnName = "CreatedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(CreatedBy)
            End With

            '-- Column: ModifiedOn
            Dim ModifiedOn As New TableSchema.TableColumn(tbl)
            With ModifiedOn
                .ColumnName = "ModifiedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(ModifiedOn)
            End With

            '-- Column: ModifiedBy
            Dim ModifiedBy As New TableSchema.TableColumn(tbl)
            With ModifiedBy
                .ColumnName = "ModifiedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(ModifiedBy)
            End With

            '-- Column: TemIrmaosNasEscolasPretendidas
            Dim TemIrmaosNasEscolasPretendidas As New TableSchema.TableColumn(tbl)
            ' This is a nullable Boolean column, handled through the False fallback and a HasValue
            ' companion.
            With TemIrmaosNasEscolasPretendidas
                .ColumnName = "TemIrmaosNasEscolasPretendidas"
                .DataType = DbType.[Boolean]
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(TemIrmaosNasEscolasPretendidas)
            End With

            '-- Column: NomeEscolaIrmaoFrequenta
            Dim NomeEscolaIrmaoFrequenta As New TableSchema.TableColumn(tbl)
            With NomeEscolaIrmaoFrequenta
                .ColumnName = "NomeEscolaIrmaoFrequenta"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(NomeEscolaIrmaoFrequenta)
            End With

            '-- Column: NomeIrmao
            Dim NomeIrmao As New TableSchema.TableColumn(tbl)
            With NomeIrmao
                .ColumnName = "NomeIrmao"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(NomeIrmao)
            End With

            '-- Column: AnoEscolaridadeIrmao
            Dim AnoEscolaridadeIrmao As New TableSchema.TableColumn(tbl)
            ' AnoEscolaridadeIrmao and IdadeIrmao are declared as AnsiString, not Int32.
            ' Numeric-looking values in them are stored and returned as strings.
            With AnoEscolaridadeIrmao
                .ColumnName = "AnoEscolaridadeIrmao"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(AnoEscolaridadeIrmao)
            End With

            '-- Column: IdadeIrmao
            Dim IdadeIrmao As New TableSchema.TableColumn(tbl)
            With IdadeIrmao
                .ColumnName = "IdadeIrmao"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(IdadeIrmao)
            End With

            '-- Column: CursoPretendido
            Dim CursoPretendido As New TableSchema.TableColumn(tbl)
            With CursoPretendido
                .ColumnName = "CursoPretendido"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(CursoPretendido)
            End With

            '-- Column: MoralNaEscolaPretendida
            Dim MoralNaEscolaPretendida As New TableSchema.TableColumn(tbl)
            ' This is a nullable Boolean. NomeMoralNaEscolaPretendida, added next, is its text
            ' counterpart.
            With MoralNaEscolaPretendida
                .ColumnName = "MoralNaEscolaPretendida"
                .DataType = DbType.[Boolean]
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MoralNaEscolaPretendida)
            End With

            '-- Column: NomeMoralNaEscolaPretendida
            Dim NomeMoralNaEscolaPretendida As New TableSchema.TableColumn(tbl)
            With NomeMoralNaEscolaPretendida
                .ColumnName = "NomeMoralNaEscolaPretendida"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(NomeMoralNaEscolaPretendida)
            End With

            '-- Column: MudarEscola5
            Dim MudarEscola5 As New TableSchema.TableColumn(tbl)
            ' MudarEscola5 is added here, after NomeMoralNaEscolaPretendida. That puts it at index
            ' 36, not beside MudarEscola4 at index 19.
            With MudarEscola5
                .ColumnName = "MudarEscola5"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(MudarEscola5)
            End With

            '-- Column: Observacoes
            Dim Observacoes As New TableSchema.TableColumn(tbl)
            ' Observacoes is the only text column with no fixed length.
            With Observacoes
                .ColumnName = "Observacoes"
                .DataType = DbType.AnsiString
                ' -1 marks this column as having no fixed length, unlike the 255, 50 and 20 limits
                ' on the other text columns.
                .MaxLength = -1
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Observacoes)
            End With

            '-- Column: EMRStatus
            Dim EMRStatus As New TableSchema.TableColumn(tbl)
            ' EMRStatus is Int32 and nullable, so a NULL status reads as 0 unless
            ' EMRStatusHasValue is checked.
            With EMRStatus
                .ColumnName = "EMRStatus"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(EMRStatus)
            End With

            '-- Column: Telemovel
            Dim Telemovel As New TableSchema.TableColumn(tbl)
            With Telemovel
                .ColumnName = "Telemovel"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Telemovel)
            End With

            '-- Column: IdTipoIdentificacao
            Dim IdTipoIdentificacao As New TableSchema.TableColumn(tbl)
            ' The identification data is split across two columns: an Int32 IdTipoIdentificacao
            ' and the 255-character text NumIdentificacao.
            With IdTipoIdentificacao
                .ColumnName = "IdTipoIdentificacao"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(IdTipoIdentificacao)
            End With

            '-- Column: NumIdentificacao
            Dim NumIdentificacao As New TableSchema.TableColumn(tbl)
            With NumIdentificacao
                .ColumnName = "NumIdentificacao"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(NumIdentificacao)
            End With

            '-- Column: DataNascimento
            Dim DataNascimento As New TableSchema.TableColumn(tbl)
            ' This is the third DateTime column. It shares the 1900-01-01 NULL fallback with
            ' CreatedOn and ModifiedOn.
            With DataNascimento
                .ColumnName = "DataNascimento"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(DataNascimento)
            End With

            '-- Column: Sexo
            Dim Sexo As New TableSchema.TableColumn(tbl)
            ' Sexo is the last column added, so SexoColumn reads index 43.
            With Sexo
                .ColumnName = "Sexo"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
                tbl.Columns.Add(Sexo)
            End With


            ' BaseSchema is assigned before the provider registration, so the Schema property
            ' returns this table from then on.
            BaseSchema = tbl
            'Add this table to the database only if its not already in there
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_RenovacaoMatricula9ano", tbl)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema so the table is built if this is the first use of
    ''' the class.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query over the shared schema, so conditions added to one query
        ' do not carry over into the next.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

	
    ''' <summary>
    ''' XmlAttribute names each serialized attribute after the property, not the database column.
    ''' The key therefore appears as Pk_RenovacaoMatricula9 and not PK_RenovacaoMatricula9.
    ''' </summary>
    <XmlAttribute("Pk_RenovacaoMatricula9")> _
    Public Property Pk_RenovacaoMatricula9() As Integer
        Get
            ' The key column is read as a plain Integer with no NULL handling, since the schema
            ' marks it non-nullable. It has no HasValue companion.
            Return GetColumnValue(Of Integer)(Columns.Pk_RenovacaoMatricula9)
        End Get
        Set(ByVal value As Integer)
            ' New records never need this, because Insert leaves it unset. The shared Update
            ' assigns it here so that the save targets an existing row.
            SetColumnValue(Columns.Pk_RenovacaoMatricula9, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This is the first of the nullable Integer properties. Each of them pairs an Integer property
    ''' with an XML-ignored HasValue property.
    ''' </summary>
    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
			' The value is fetched as Nullable(Of Integer) so that a NULL column can be seen as
			' HasValue False before the fallback is chosen.
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)

				' A NULL column reads as 0 rather than throwing. Callers that need to know whether
				' the value is really 0 must check Fk_MatriculaHasValue. Every nullable Integer
				' property below follows the same rule.
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it can never store NULL. The only way to clear
            ' the column is Fk_MatriculaHasValue = False.
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property

	''' <summary>
	''' This is the only way to tell NULL apart from a stored 0, because the Fk_Matricula getter
	''' returns 0 for both. It is excluded from XML, so a serialized record carries 0 for a NULL
	''' column and the distinction is lost.
	''' </summary>
	<XmlIgnore()> _
	Public Property [Fk_MatriculaHasValue]() As Boolean
		Get
		    ' The getter reads the same column as Fk_Matricula but reports only whether a value is
		    ' present.
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    ' The current value is read before writing so that True can leave an existing value
		    ' alone.
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)

				' False clears the column to NULL. True only fills in 0 when the column is
				' currently NULL, so setting True never overwrites a value that is already stored.
				' The same rule applies to every other HasValue property in this class.
				If not value Then
					' Nothing is passed here as an Object, so the column receives a null
					' reference, not the Integer default of 0.
					SetColumnValue(Columns.Fk_Matricula, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' On this branch value is always True, because False was handled above, so the
					' test comes down to the column being NULL. Trace: if the column holds 7 and
					' True is set, nothing is written and the getter still returns 7.
					SetColumnValue(Columns.Fk_Matricula, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' The XML serializer reads through this getter, so a NULL Transita is written out as False.
    ''' </summary>
    <XmlAttribute("Transita")> _
    Public Property Transita() As Boolean
        Get
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)

				' A NULL column reads as False, which looks the same as a stored False. Use
				' TransitaHasValue to tell the two apart. The other nullable Boolean properties
				' behave the same way.
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Boolean)
            ' This is a plain Boolean setter. Writing False stores False, which makes
            ' TransitaHasValue True afterwards.
            SetColumnValue(Columns.Transita, value)
        End Set
    End Property

	''' <summary>
	''' HasValue properties are excluded from XML. After a round trip through XML, a column that was
	''' NULL comes back as a stored False.
	''' </summary>
	<XmlIgnore()> _
	Public Property [TransitaHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)

				If not value Then
					SetColumnValue(Columns.Transita, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' The filler is False, the same value the getter returns for NULL. Switching
					' HasValue from False to True therefore leaves Transita reading False and
					' changes only TransitaHasValue.
					SetColumnValue(Columns.Transita, False)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' This property follows the same pattern as Fk_Matricula: NULL reads as 0, and the HasValue
    ''' pair below separates NULL from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_EncarregadoEducacao")> _
    Public Property Fk_EncarregadoEducacao() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEducacao)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            ' Assigning any Integer, including 0, leaves Fk_EncarregadoEducacaoHasValue True.
            SetColumnValue(Columns.Fk_EncarregadoEducacao, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [Fk_EncarregadoEducacaoHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEducacao)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEducacao)

				If not value Then
					SetColumnValue(Columns.Fk_EncarregadoEducacao, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' The filler 0 matches the getter's NULL result, so turning HasValue on does
					' not change what Fk_EncarregadoEducacao returns.
					SetColumnValue(Columns.Fk_EncarregadoEducacao, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' String properties have neither a fallback nor a HasValue partner. The getter returns the
    ''' column exactly as GetColumnValue supplies it.
    ''' </summary>
    <XmlAttribute("NomeEE")> _
    Public Property NomeEE() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEE)
        End Get
        Set(ByVal value As String)
            ' The setter does not check the value against the 255 limit declared for NomeEE.
            SetColumnValue(Columns.NomeEE, value)
        End Set
    End Property

	
    <XmlAttribute("Morada")> _
    Public Property Morada() As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This is a nullable Integer property: NULL reads as 0, and IDCodigoPostalHasValue tells the
    ''' two cases apart.
    ''' </summary>
    <XmlAttribute("IDCodigoPostal")> _
    Public Property IDCodigoPostal() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDCodigoPostal, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [IDCodigoPostalHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)

				If not value Then
					SetColumnValue(Columns.IDCodigoPostal, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' Turning HasValue on for a NULL IDCodigoPostal stores 0, which is the same
					' value the getter already showed for NULL.
					SetColumnValue(Columns.IDCodigoPostal, 0)
				End If
		End Set
	End Property
	
    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property

	
    ''' <summary>
    ''' The property keeps the Emr_Unused spelling while the column is EMR_Unused, and the XML
    ''' attribute uses the property spelling.
    ''' </summary>
    <XmlAttribute("Emr_Unused")> _
    Public Property Emr_Unused() As Boolean
        Get
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Emr_Unused)

				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Boolean)
            ' Whatever Boolean is assigned is stored as is. False here is a real value, not NULL.
            SetColumnValue(Columns.Emr_Unused, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [Emr_UnusedHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Emr_Unused)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Emr_Unused)

				If not value Then
					SetColumnValue(Columns.Emr_Unused, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' False is the filler, which keeps Emr_Unused reading False before and after
					' the switch from NULL.
					SetColumnValue(Columns.Emr_Unused, False)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' No length check is made in this setter against the 50-character limit declared for EMRDesc.
    ''' </summary>
    <XmlAttribute("EMRDesc")> _
    Public Property EMRDesc() As String
        Get
            Return GetColumnValue(Of String)(Columns.EMRDesc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EMRDesc, value)
        End Set
    End Property

	
    ''' <summary>
    ''' The XML attribute is Id_Curso while the database column is ID_Curso. Code that maps XML
    ''' names to columns has to allow for the difference.
    ''' </summary>
    <XmlAttribute("Id_Curso")> _
    Public Property Id_Curso() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Curso)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Curso, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [Id_CursoHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Curso)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Curso)

				If not value Then
					SetColumnValue(Columns.Id_Curso, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' The filler 0 for Id_Curso is the same value the getter returns for NULL.
					SetColumnValue(Columns.Id_Curso, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' This is serialized as attribute Le while the column is LE.
    ''' </summary>
    <XmlAttribute("Le")> _
    Public Property Le() As String
        Get
            Return GetColumnValue(Of String)(Columns.Le)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Le, value)
        End Set
    End Property

	
    ''' <summary>
    ''' Disc1, Disc2 and Disc3 are independent text properties. Nothing here relates their values or
    ''' orders them.
    ''' </summary>
    <XmlAttribute("Disc1")> _
    Public Property Disc1() As String
        Get
            Return GetColumnValue(Of String)(Columns.Disc1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Disc1, value)
        End Set
    End Property

	
    <XmlAttribute("Disc2")> _
    Public Property Disc2() As String
        Get
            Return GetColumnValue(Of String)(Columns.Disc2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Disc2, value)
        End Set
    End Property

	
    <XmlAttribute("Disc3")> _
    Public Property Disc3() As String
        Get
            Return GetColumnValue(Of String)(Columns.Disc3)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Disc3, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This Boolean property has a HasValue companion. The numbered MudarEscola text properties
    ''' that follow have none.
    ''' </summary>
    <XmlAttribute("MudarEscola")> _
    Public Property MudarEscola() As Boolean
        Get
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MudarEscola)

				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MudarEscola, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [MudarEscolaHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MudarEscola)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MudarEscola)

				If not value Then
					SetColumnValue(Columns.MudarEscola, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' False is the filler, matching the getter's NULL result.
					SetColumnValue(Columns.MudarEscola, False)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' MudarEscola1 to MudarEscola5 are separate text properties with no shared validation.
    ''' </summary>
    <XmlAttribute("MudarEscola1")> _
    Public Property MudarEscola1() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola1, value)
        End Set
    End Property

	
    <XmlAttribute("MudarEscola2")> _
    Public Property MudarEscola2() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola2, value)
        End Set
    End Property

	
    <XmlAttribute("MudarEscola3")> _
    Public Property MudarEscola3() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola3)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola3, value)
        End Set
    End Property

	
    <XmlAttribute("MudarEscola4")> _
    Public Property MudarEscola4() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola4)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola4, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This is a nullable Integer property with a 0 fallback. Use IDEscolaHasValue to tell NULL
    ''' from 0.
    ''' </summary>
    <XmlAttribute("IDEscola")> _
    Public Property IDEscola() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscola)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDEscola, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [IDEscolaHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscola)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscola)

				If not value Then
					SetColumnValue(Columns.IDEscola, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' Turning HasValue on for a NULL IDEscola stores 0, so IDEscola reads 0 either
					' way.
					SetColumnValue(Columns.IDEscola, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' A NULL AnoLectivo reads as 0, and only AnoLectivoHasValue shows whether the column is set.
    ''' </summary>
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer, including 0, is stored as a real value here.
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [AnoLectivoHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)

				If not value Then
					SetColumnValue(Columns.AnoLectivo, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.AnoLectivo, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' AnoTurma follows the same NULL-to-0 rule as the other Integer properties.
    ''' </summary>
    <XmlAttribute("AnoTurma")> _
    Public Property AnoTurma() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoTurma)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoTurma, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [AnoTurmaHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoTurma)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoTurma)

				If not value Then
					SetColumnValue(Columns.AnoTurma, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.AnoTurma, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' TipoEE reads 0 when NULL. TipoEEHasValue is the way to tell the two apart.
    ''' </summary>
    <XmlAttribute("TipoEE")> _
    Public Property TipoEE() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEE)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoEE, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [TipoEEHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEE)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEE)

				If not value Then
					SetColumnValue(Columns.TipoEE, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.TipoEE, 0)
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' The serializer reads through this getter, so a NULL CreatedOn is written to XML as
    ''' 1900-01-01.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

				' A NULL column reads as 1 January 1900 instead of throwing. A real stored
				' 1900-01-01 is therefore indistinguishable from NULL unless CreatedOnHasValue is
				' checked. ModifiedOn and DataNascimento follow the same rule.
				If Not columnValue.HasValue Then
					' Example: a row whose CreatedOn is NULL returns 1900-01-01 here while
					' CreatedOnHasValue returns False. After CreatedOnHasValue = True, the getter
					' still returns 1900-01-01 but HasValue becomes True.
					Return new DateTime(1900, 1, 1)
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As DateTime)
            ' A caller that passes Nothing for a DateTime gets DateTime.MinValue, the year 1,
            ' which is stored as a value and is neither NULL nor 1900-01-01.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [CreatedOnHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

				If not value Then
					' Nothing is passed as an Object, so the column receives a null reference, not
					' DateTime.MinValue.
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' When a NULL date column is switched to having a value, it receives the same
					' 1900-01-01 that the getter uses for NULL.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' This is plain text, set only from whatever the caller or the shared Insert and Update pass
    ''' in.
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
    ''' This property follows the same rules as CreatedOn: NULL reads as 1900-01-01, and
    ''' ModifiedOnHasValue tells it apart from a stored date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

				If Not columnValue.HasValue Then
					Return new DateTime(1900, 1, 1)
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [ModifiedOnHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

				If not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' The filler is the same 1900-01-01 the getter uses, so the displayed date
					' does not change when HasValue is switched on.
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' The value is taken from the caller. Nothing in this class fills it automatically.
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
    ''' A NULL column reads as False, and the companion below reports whether the column is really
    ''' set.
    ''' </summary>
    <XmlAttribute("TemIrmaosNasEscolasPretendidas")> _
    Public Property TemIrmaosNasEscolasPretendidas() As Boolean
        Get
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemIrmaosNasEscolasPretendidas)

				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [TemIrmaosNasEscolasPretendidasHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemIrmaosNasEscolasPretendidas)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemIrmaosNasEscolasPretendidas)

				If not value Then
					SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' False is the filler, matching the getter's NULL result.
					SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, False)
				End If
		End Set
	End Property
	
    <XmlAttribute("NomeEscolaIrmaoFrequenta")> _
    Public Property NomeEscolaIrmaoFrequenta() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEscolaIrmaoFrequenta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscolaIrmaoFrequenta, value)
        End Set
    End Property

	
    <XmlAttribute("NomeIrmao")> _
    Public Property NomeIrmao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeIrmao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeIrmao, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This is a text property even though the name suggests a number. Callers store and compare
    ''' its values as strings.
    ''' </summary>
    <XmlAttribute("AnoEscolaridadeIrmao")> _
    Public Property AnoEscolaridadeIrmao() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoEscolaridadeIrmao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoEscolaridadeIrmao, value)
        End Set
    End Property

	
    ''' <summary>
    ''' IdadeIrmao is also declared as text, so its values are stored and returned as strings.
    ''' </summary>
    <XmlAttribute("IdadeIrmao")> _
    Public Property IdadeIrmao() As String
        Get
            Return GetColumnValue(Of String)(Columns.IdadeIrmao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.IdadeIrmao, value)
        End Set
    End Property

	
    <XmlAttribute("CursoPretendido")> _
    Public Property CursoPretendido() As String
        Get
            Return GetColumnValue(Of String)(Columns.CursoPretendido)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CursoPretendido, value)
        End Set
    End Property

	
    ''' <summary>
    ''' NULL reads as False, and MoralNaEscolaPretendidaHasValue tells the two apart.
    ''' </summary>
    <XmlAttribute("MoralNaEscolaPretendida")> _
    Public Property MoralNaEscolaPretendida() As Boolean
        Get
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MoralNaEscolaPretendida)

				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MoralNaEscolaPretendida, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [MoralNaEscolaPretendidaHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MoralNaEscolaPretendida)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MoralNaEscolaPretendida)

				If not value Then
					SetColumnValue(Columns.MoralNaEscolaPretendida, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' False is the filler, the same value the getter shows for NULL.
					SetColumnValue(Columns.MoralNaEscolaPretendida, False)
				End If
		End Set
	End Property
	
    <XmlAttribute("NomeMoralNaEscolaPretendida")> _
    Public Property NomeMoralNaEscolaPretendida() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeMoralNaEscolaPretendida)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeMoralNaEscolaPretendida, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This property sits at schema index 36, apart from the other numbered MudarEscola properties.
    ''' </summary>
    <XmlAttribute("MudarEscola5")> _
    Public Property MudarEscola5() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola5)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola5, value)
        End Set
    End Property

	
    ''' <summary>
    ''' The column is declared with no fixed length. No limit applies in this setter.
    ''' </summary>
    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

	
    ''' <summary>
    ''' A NULL status reads as 0, so a stored 0 and NULL look the same unless EMRStatusHasValue is
    ''' checked.
    ''' </summary>
    <XmlAttribute("EMRStatus")> _
    Public Property EMRStatus() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EMRStatus)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.EMRStatus, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [EMRStatusHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EMRStatus)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EMRStatus)

				If not value Then
					SetColumnValue(Columns.EMRStatus, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' Switching HasValue on for a NULL EMRStatus stores 0.
					SetColumnValue(Columns.EMRStatus, 0)
				End If
		End Set
	End Property
	
    <XmlAttribute("Telemovel")> _
    Public Property Telemovel() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property

	
    ''' <summary>
    ''' This is a nullable Integer that reads 0 when NULL, with the HasValue pair below.
    ''' </summary>
    <XmlAttribute("IdTipoIdentificacao")> _
    Public Property IdTipoIdentificacao() As Integer
        Get
			Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdTipoIdentificacao)

				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IdTipoIdentificacao, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [IdTipoIdentificacaoHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdTipoIdentificacao)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdTipoIdentificacao)

				If not value Then
					SetColumnValue(Columns.IdTipoIdentificacao, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' The filler 0 matches the getter's NULL result.
					SetColumnValue(Columns.IdTipoIdentificacao, 0)
				End If
		End Set
	End Property
	
    <XmlAttribute("NumIdentificacao")> _
    Public Property NumIdentificacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumIdentificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumIdentificacao, value)
        End Set
    End Property

	
    ''' <summary>
    ''' A NULL DataNascimento reads as 1900-01-01. Treat that date as possibly NULL unless
    ''' DataNascimentoHasValue is True.
    ''' </summary>
    <XmlAttribute("DataNascimento")> _
    Public Property DataNascimento() As DateTime
        Get
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNascimento)

				If Not columnValue.HasValue Then
					Return new DateTime(1900, 1, 1)
				Else
					Return columnValue.Value
				End If
        End Get
        Set(ByVal value As DateTime)
            ' Passing Nothing yields DateTime.MinValue, which is stored as a real date and not as
            ' NULL.
            SetColumnValue(Columns.DataNascimento, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property [DataNascimentoHasValue]() As Boolean
		Get
		    Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNascimento)

				Return columnValue.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNascimento)

				If not value Then
					SetColumnValue(Columns.DataNascimento, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' The filler is the same 1900-01-01 that the getter shows for NULL.
					SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
				End If
		End Set
	End Property
	
    ''' <summary>
    ''' This is the last property, at schema index 43. It is plain text with no fallback.
    ''' </summary>
    <XmlAttribute("Sexo")> _
    Public Property Sexo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo, value)
        End Set
    End Property


#End Region

    
    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
	Public Shared Sub Insert(varFk_Matricula As Integer, varTransita As Boolean, varFk_EncarregadoEducacao As Integer, varNomeEE As String, varMorada As String, varIDCodigoPostal As Integer, varTelefone As String, varEmr_Unused As Boolean, varEMRDesc As String, varId_Curso As Integer, varLe As String, varDisc1 As String, varDisc2 As String, varDisc3 As String, varMudarEscola As Boolean, varMudarEscola1 As String, varMudarEscola2 As String, varMudarEscola3 As String, varMudarEscola4 As String, varIDEscola As Integer, varAnoLectivo As Integer, varAnoTurma As Integer, varTipoEE As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varTemIrmaosNasEscolasPretendidas As Boolean, varNomeEscolaIrmaoFrequenta As String, varNomeIrmao As String, varAnoEscolaridadeIrmao As String, varIdadeIrmao As String, varCursoPretendido As String, varMoralNaEscolaPretendida As Boolean, varNomeMoralNaEscolaPretendida As String, varMudarEscola5 As String, varObservacoes As String, varEMRStatus As Integer, varTelemovel As String, varIdTipoIdentificacao As Integer, varNumIdentificacao As String, varDataNascimento As DateTime, varSexo As String)
		' The primary key is not set here because the column is AutoIncrement. As in Update, the
		' value-typed parameters mean each nullable Integer, Boolean and DateTime column is
		' written with a value and never left NULL.
		Dim item As New RenovacaoMatricula9ano()
		
		' Each assignment goes through the property setter, so values land in the columns named by
		' the Columns structure. All of them are set before Save runs, so their order here has no
		' effect.
		item.Fk_Matricula = varFk_Matricula
		
		item.Transita = varTransita
		
		item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
		
		' String parameters may be Nothing. They are passed through the setters unchanged, which
		' is the only way this method leaves a column without a value.
		item.NomeEE = varNomeEE
		
		item.Morada = varMorada
		
		item.IDCodigoPostal = varIDCodigoPostal
		
		item.Telefone = varTelefone
		
		item.Emr_Unused = varEmr_Unused
		
		item.EMRDesc = varEMRDesc
		
		item.Id_Curso = varId_Curso
		
		item.Le = varLe
		
		item.Disc1 = varDisc1
		
		item.Disc2 = varDisc2
		
		item.Disc3 = varDisc3
		
		item.MudarEscola = varMudarEscola
		
		item.MudarEscola1 = varMudarEscola1
		
		item.MudarEscola2 = varMudarEscola2
		
		item.MudarEscola3 = varMudarEscola3
		
		item.MudarEscola4 = varMudarEscola4
		
		item.IDEscola = varIDEscola
		
		item.AnoLectivo = varAnoLectivo
		
		item.AnoTurma = varAnoTurma
		
		item.TipoEE = varTipoEE
		
		' CreatedOn comes from the caller and is not taken from the clock here. Passing Nothing
		' for it stores DateTime.MinValue.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		' ModifiedOn is also caller-supplied on insert, so a new row can carry any modification
		' date the caller passes.
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas
		
		item.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta
		
		item.NomeIrmao = varNomeIrmao
		
		item.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao
		
		item.IdadeIrmao = varIdadeIrmao
		
		item.CursoPretendido = varCursoPretendido
		
		item.MoralNaEscolaPretendida = varMoralNaEscolaPretendida
		
		item.NomeMoralNaEscolaPretendida = varNomeMoralNaEscolaPretendida
		
		item.MudarEscola5 = varMudarEscola5
		
		item.Observacoes = varObservacoes
		
		item.EMRStatus = varEMRStatus
		
		item.Telemovel = varTelemovel
		
		item.IdTipoIdentificacao = varIdTipoIdentificacao
		
		item.NumIdentificacao = varNumIdentificacao
		
		' Passing Nothing stores DateTime.MinValue, not NULL and not 1900-01-01.
		item.DataNascimento = varDataNascimento
		
		item.Sexo = varSexo
		
	    ' Inside a web request the save is attributed to the request's user. Outside one, for
	    ' example in a background job, it falls back to the thread's principal. The two branches
	    ' exist because HttpContext.Current is Nothing when there is no request.
	    If System.Web.HttpContext.Current IsNot Nothing Then
	        ' The user name string is handed to Save. Both branches pass a name and differ only in
	        ' where it comes from.
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
	End Sub
	
    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_RenovacaoMatricula9 As Integer, varFk_Matricula As Integer, varTransita As Boolean, varFk_EncarregadoEducacao As Integer, varNomeEE As String, varMorada As String, varIDCodigoPostal As Integer, varTelefone As String, varEmr_Unused As Boolean, varEMRDesc As String, varId_Curso As Integer, varLe As String, varDisc1 As String, varDisc2 As String, varDisc3 As String, varMudarEscola As Boolean, varMudarEscola1 As String, varMudarEscola2 As String, varMudarEscola3 As String, varMudarEscola4 As String, varIDEscola As Integer, varAnoLectivo As Integer, varAnoTurma As Integer, varTipoEE As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varTemIrmaosNasEscolasPretendidas As Boolean, varNomeEscolaIrmaoFrequenta As String, varNomeIrmao As String, varAnoEscolaridadeIrmao As String, varIdadeIrmao As String, varCursoPretendido As String, varMoralNaEscolaPretendida As Boolean, varNomeMoralNaEscolaPretendida As String, varMudarEscola5 As String, varObservacoes As String, varEMRStatus As Integer, varTelemovel As String, varIdTipoIdentificacao As Integer, varNumIdentificacao As String, varDataNascimento As DateTime, varSexo As String)
		' Builds the record from the arguments for an update. Because the Integer, Boolean and
		' DateTime parameters cannot be Nothing, this path cannot leave a nullable column NULL. A
		' 0, False or 1900-01-01 argument is written as that value.
		Dim item As New RenovacaoMatricula9ano()
		
		' Unlike Insert, this sets the key from the caller. That value is the only thing that
		' names which row the save changes.
		item.Pk_RenovacaoMatricula9 = varPk_RenovacaoMatricula9
		
		item.Fk_Matricula = varFk_Matricula
		
		item.Transita = varTransita
		
		item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
		
		item.NomeEE = varNomeEE
		
		item.Morada = varMorada
		
		item.IDCodigoPostal = varIDCodigoPostal
		
		item.Telefone = varTelefone
		
		item.Emr_Unused = varEmr_Unused
		
		item.EMRDesc = varEMRDesc
		
		item.Id_Curso = varId_Curso
		
		item.Le = varLe
		
		item.Disc1 = varDisc1
		
		item.Disc2 = varDisc2
		
		item.Disc3 = varDisc3
		
		item.MudarEscola = varMudarEscola
		
		item.MudarEscola1 = varMudarEscola1
		
		item.MudarEscola2 = varMudarEscola2
		
		item.MudarEscola3 = varMudarEscola3
		
		item.MudarEscola4 = varMudarEscola4
		
		item.IDEscola = varIDEscola
		
		item.AnoLectivo = varAnoLectivo
		
		item.AnoTurma = varAnoTurma
		
		item.TipoEE = varTipoEE
		
		' CreatedOn and CreatedBy are overwritten with whatever is passed. To keep the original
		' creation data, the caller must pass the stored values back in.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas
		
		item.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta
		
		item.NomeIrmao = varNomeIrmao
		
		item.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao
		
		item.IdadeIrmao = varIdadeIrmao
		
		item.CursoPretendido = varCursoPretendido
		
		item.MoralNaEscolaPretendida = varMoralNaEscolaPretendida
		
		item.NomeMoralNaEscolaPretendida = varNomeMoralNaEscolaPretendida
		
		item.MudarEscola5 = varMudarEscola5
		
		item.Observacoes = varObservacoes
		
		item.EMRStatus = varEMRStatus
		
		item.Telemovel = varTelemovel
		
		item.IdTipoIdentificacao = varIdTipoIdentificacao
		
		item.NumIdentificacao = varNumIdentificacao
		
		' As in Insert, Nothing for a DateTime parameter becomes DateTime.MinValue and is written
		' as that date.
		item.DataNascimento = varDataNascimento
		
		item.Sexo = varSexo
		
	    ' New() marks the object as new, so without this line Save would insert a second row
	    ' instead of updating the row named by varPk_RenovacaoMatricula9. Nothing is read from the
	    ' database first, so the record is built only from the parameters, including CreatedOn and
	    ' CreatedBy.
	    item.IsNew = False
	    
	    ' Same attribution rule as Insert: use the request user when a request exists, otherwise
	    ' the thread principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
	        ' The name passed to Save follows the same request-or-thread rule as in Insert.
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub

#Region "Typed Columns"

    ''' <summary>
    ''' This is the key column's definition, returned from the shared schema. It is built on first
    ''' access if no record exists yet.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RenovacaoMatricula9Column() As TableSchema.TableColumn
        Get
            ' Each typed column is fetched by position, and the index is its place in the order
            ' GetTableSchema adds columns: PK_RenovacaoMatricula9 is 0, FK_Matricula is 1, and so
            ' on up to Sexo at 43. If a column is inserted, removed or moved there, every index
            ' after it must shift by one, or these properties return the wrong column.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Matricula, the second column added in GetTableSchema.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TransitaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EncarregadoEducacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is FK_EncarregadoEducacao.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NomeEEColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is NomeEE, the first text column.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property IDCodigoPostalColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is IDCodigoPostal.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Emr_UnusedColumn() As TableSchema.TableColumn
        Get
            ' Index 8 returns the column whose database name is EMR_Unused.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property EMRDescColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Id_CursoColumn() As TableSchema.TableColumn
        Get
            ' Index 10 returns the column named ID_Curso.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property LeColumn() As TableSchema.TableColumn
        Get
            ' Index 11 returns the column named LE.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Disc1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Disc2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Disc3Column() As TableSchema.TableColumn
        Get
            ' Index 14 is Disc3, the last of the three 20-character columns.
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property MudarEscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is the Boolean MudarEscola column, and indexes 16 to 19 are the text
            ' columns MudarEscola1 to MudarEscola4.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property MudarEscola1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property MudarEscola2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property MudarEscola3Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property MudarEscola4Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property IDEscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is IDEscola, which follows MudarEscola4 directly.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property AnoTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property TipoEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 24 is CreatedOn, the first DateTime column.
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 26 is ModifiedOn.
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property TemIrmaosNasEscolasPretendidasColumn() As TableSchema.TableColumn
        Get
            ' Index 28 is the Boolean TemIrmaosNasEscolasPretendidas.
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property NomeEscolaIrmaoFrequentaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property NomeIrmaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property AnoEscolaridadeIrmaoColumn() As TableSchema.TableColumn
        Get
            ' Index 31 is AnoEscolaridadeIrmao, which is declared as text.
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property IdadeIrmaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property CursoPretendidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property MoralNaEscolaPretendidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property NomeMoralNaEscolaPretendidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property MudarEscola5Column() As TableSchema.TableColumn
        Get
            ' Index 36 is MudarEscola5, separated from MudarEscola1 to MudarEscola4 by the order
            ' of the Add calls.
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            ' Index 37 is Observacoes, the column with no fixed length.
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property EMRStatusColumn() As TableSchema.TableColumn
        Get
            ' Index 38 is EMRStatus.
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property IdTipoIdentificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property NumIdentificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
        Get
            ' Index 42 is DataNascimento, the last DateTime column.
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
        Get
            ' Index 43 is Sexo, the highest index, one less than the 44 columns added.
            Return Schema.Columns(43)
        End Get
    End Property

#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names as shared strings so callers and the accessors can use names
	''' instead of literals.
	''' </summary>
	Public Structure Columns
		
		''' <summary>
		''' A Visual Basic structure needs at least one instance member to compile, and every other
		''' member here is Shared.
		''' </summary>
		Dim x As Integer
		
		''' <summary>
		''' Each value must match a ColumnName in GetTableSchema exactly, because the property
		''' accessors look columns up by these strings. Several differ from the field name, for
		''' example Pk_RenovacaoMatricula9 is "PK_RenovacaoMatricula9", Emr_Unused is "EMR_Unused",
		''' Id_Curso is "ID_Curso" and Le is "LE".
		''' </summary>
		Public Shared Pk_RenovacaoMatricula9 As String = "PK_RenovacaoMatricula9"
	
		''' <summary>
		''' The field is Fk_Matricula while the value is FK_Matricula. The value must keep the
		''' database spelling because the accessors look columns up by it.
		''' </summary>
		Public Shared Fk_Matricula As String = "FK_Matricula"
	
		''' <summary>
		''' For Transita the field name and the column name are identical.
		''' </summary>
		Public Shared Transita As String = "Transita"
	
		''' <summary>
		''' The value uses the FK_ spelling of the database, not the Fk_ of the field.
		''' </summary>
		Public Shared Fk_EncarregadoEducacao As String = "FK_EncarregadoEducacao"
	
		Public Shared NomeEE As String = "NomeEE"
	
		Public Shared Morada As String = "Morada"
	
		Public Shared IDCodigoPostal As String = "IDCodigoPostal"
	
		''' <summary>
		''' These are Shared fields, not Const values, so each accessor reads the string at run
		''' time.
		''' </summary>
		Public Shared Telefone As String = "Telefone"
	
		''' <summary>
		''' The value is EMR_Unused, which differs from the field name in case.
		''' </summary>
		Public Shared Emr_Unused As String = "EMR_Unused"
	
		Public Shared EMRDesc As String = "EMRDesc"
	
		''' <summary>
		''' The value is ID_Curso, which differs in case from the field Id_Curso.
		''' </summary>
		Public Shared Id_Curso As String = "ID_Curso"
	
		''' <summary>
		''' The value is LE, in upper case, while the field is Le.
		''' </summary>
		Public Shared Le As String = "LE"
	
		Public Shared Disc1 As String = "Disc1"
	
		Public Shared Disc2 As String = "Disc2"
	
		Public Shared Disc3 As String = "Disc3"
	
		''' <summary>
		''' MudarEscola names the Boolean column. The numbered names that follow name text columns.
		''' </summary>
		Public Shared MudarEscola As String = "MudarEscola"
	
		Public Shared MudarEscola1 As String = "MudarEscola1"
	
		Public Shared MudarEscola2 As String = "MudarEscola2"
	
		Public Shared MudarEscola3 As String = "MudarEscola3"
	
		Public Shared MudarEscola4 As String = "MudarEscola4"
	
		Public Shared IDEscola As String = "IDEscola"
	
		Public Shared AnoLectivo As String = "AnoLectivo"
	
		Public Shared AnoTurma As String = "AnoTurma"
	
		Public Shared TipoEE As String = "TipoEE"
	
		''' <summary>
		''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy spell their values exactly like their
		''' fields.
		''' </summary>
		Public Shared CreatedOn As String = "CreatedOn"
	
		Public Shared CreatedBy As String = "CreatedBy"
	
		Public Shared ModifiedOn As String = "ModifiedOn"
	
		Public Shared ModifiedBy As String = "ModifiedBy"
	
		Public Shared TemIrmaosNasEscolasPretendidas As String = "TemIrmaosNasEscolasPretendidas"
	
		Public Shared NomeEscolaIrmaoFrequenta As String = "NomeEscolaIrmaoFrequenta"
	
		Public Shared NomeIrmao As String = "NomeIrmao"
	
		Public Shared AnoEscolaridadeIrmao As String = "AnoEscolaridadeIrmao"
	
		Public Shared IdadeIrmao As String = "IdadeIrmao"
	
		Public Shared CursoPretendido As String = "CursoPretendido"
	
		Public Shared MoralNaEscolaPretendida As String = "MoralNaEscolaPretendida"
	
		Public Shared NomeMoralNaEscolaPretendida As String = "NomeMoralNaEscolaPretendida"
	
		''' <summary>
		''' This name maps to schema index 36, not to the position after MudarEscola4.
		''' </summary>
		Public Shared MudarEscola5 As String = "MudarEscola5"
	
		''' <summary>
		''' This names the column declared with no fixed length.
		''' </summary>
		Public Shared Observacoes As String = "Observacoes"
	
		Public Shared EMRStatus As String = "EMRStatus"
	
		Public Shared Telemovel As String = "Telemovel"
	
		Public Shared IdTipoIdentificacao As String = "IdTipoIdentificacao"
	
		Public Shared NumIdentificacao As String = "NumIdentificacao"
	
		Public Shared DataNascimento As String = "DataNascimento"
	
		''' <summary>
		''' Sexo is the last name. It matches the final column added in GetTableSchema.
		''' </summary>
		Public Shared Sexo As String = "Sexo"
	
	End Structure
#End Region
End Class
End Namespace
