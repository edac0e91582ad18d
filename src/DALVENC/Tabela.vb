Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.SqlGeneration.Schema
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
'''<summary>
''' ActiveRecord class which wraps the Tabelas table.
'''</summary>
<Serializable()> _
Public Class Tabela
        Inherits ActiveRecord(Of Tabela)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' SetSQLProps runs first in every constructor, so the column list exists before defaults
        ''' or loading touch it. MarkNew comes last so that the next Save is an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            ' Whatever SetDefaults places in the columns is only a starting point. Insert and
            ' Update overwrite every non-key column straight after this constructor returns, so
            ' their saves never carry a default.
            InitSetDefaults()
            MarkNew()
        End Sub


		''' <summary>
		''' With True, the database defaults are applied through ForceDefaults. With False, the
		''' record starts with no defaults at all, because InitSetDefaults is not called on either
		''' path of this constructor.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Same first step as the other constructors, so a record built with either Boolean
            ' value still has the full column list behind its properties.
            SetSQLProps()
            If useDatabaseDefaults = True
                ' Reached only when the argument is True. This constructor is the only caller of
                ' ForceDefaults in this class.
                ForceDefaults()
            End If
			' MarkNew sits outside the If, so True and False both produce a record whose next Save
			' is an insert.
			MarkNew()
        End Sub

        ''' <summary>
        ''' Called by the parameterless, key and column-value constructors. It is not called by the
        ''' Boolean constructor.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' Private, so code outside the class picks whether SetDefaults runs only by choosing a
            ' constructor. The key, column-value and parameterless constructors reach SetDefaults
            ' only through this call.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Unlike the parameterless constructor, this
        ''' one does not call MarkNew itself.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema build comes first so LoadByKey has the ID column to compare keyID
            ' against.
            SetSQLProps()
            ' Defaults go in before the row is loaded. A column the loaded row then fills holds
            ' the row's value, not the default.
            InitSetDefaults()
            ' keyID is typed Object, while ID is declared Int32, so an Integer such as 42 matches
            ' the key column's declared type.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Pass a name from the Columns structure so it matches the schema spelling; Columns.Id,
        ''' for example, is "ID" in capitals.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' Same three-step order as the key constructor, with a lookup by column name and value
            ' in place of the key lookup.
            SetSQLProps()
            InitSetDefaults()
            ' Any of the 33 names in Columns can be passed here, for example Columns.HorasDocente
            ' with an Integer. The value should match the declared type of that column.
            LoadByParam(columnName,columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property call this. The guard in GetTableSchema makes
        ''' each call after the first cost only that check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' Shared and parameterless, so both the instance constructors and the shared Schema
            ' getter can call it before any Tabela instance exists.
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema on demand when BaseSchema is still Nothing. This lets shared members
	    ''' such as CreateQuery and the typed column accessors work before any instance exists.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
               ' On the first access in a process, BaseSchema has not been assigned yet, and this
               ' branch starts the build that assigns it.
               If BaseSchema Is Nothing
                  ' When the guard in GetTableSchema lets the build run, BaseSchema is assigned
                  ' before this call returns, so the Return below hands back the built table.
                  SetSQLProps
               End If
               ' Every caller receives the one shared table object, so CreateQuery and all the
               ' typed column accessors work from the same ordered column list.
               Return BaseSchema
            End Get
        End Property

		''' <summary>
		''' Private, and reached in this class only through SetSQLProps. It fills a new
		''' TableSchema.Table in three stages: the table identity, then 33 columns in a fixed order,
		''' then publishing through BaseSchema and the provider registration.
		''' </summary>
		Private Shared Sub GetTableSchema()
            ' The table is built only while IsSchemaInitialized is false. Without this guard, each
            ' new record would rebuild the column list and register the table again.
            If  Not IsSchemaInitialized
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("Tabelas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))

                ' Columns are added in a fixed order that the typed column accessors further down
                ' depend on by index.
                schemaTable.Columns = New TableSchema.TableColumnCollection
                ' Sets the owner to dbo, next to the table name Tabelas already given to the Table
                ' constructor above.
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarId.ColumnName = "ID"
                ' Int32 matches the Integer type of the Id property and of the varId parameter of
                ' Update.
                colvarId.DataType = DbType.Int32
                ' MaxLength stays 0 for every numeric, flag and date column. Only CreatedBy,
                ' ModifiedBy and DeletedBy set a length, 100 each.
                colvarId.MaxLength = 0
                ' ID is an auto-increment, non-nullable primary key. Insert never assigns it, and
                ' its property has no HasValue companion.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                ' This is the only column flagged as primary key, so ID alone identifies a row,
                ' both for LoadByKey and for the row that Update writes to.
                colvarId.IsPrimaryKey = True
                ' No column in this table is flagged as a foreign key. That fits the empty
                ' ForeignKey Properties region and the note of zero foreign key tables under
                ' Methods.
                colvarId.IsForeignKey = False
                ' IsReadOnly is False on all 33 columns, ID included, so the schema marks no
                ' column as read-only.
                colvarId.IsReadOnly = False
				' Added first, so ID takes index 0 in the column collection, the slot IdColumn
				' returns.
				schemaTable.Columns.Add(colvarId)

                ' Each block from here repeats the same eight settings for one column. Where the
                ' block sits among the Add calls fixes that column's index.
                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnoCivil.ColumnName = "AnoCivil"
                ' Int32, so the AnoCivil getter and AnoCivilHasValue both read this column through
                ' Integer?.
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                ' AutoIncrement is True only for ID. Every other column gets its value from a
                ' property setter, from Insert or from Update.
                colvarAnoCivil.AutoIncrement = False
                ' Every column other than ID is nullable. The typed properties read NULL as a
                ' fallback value, and the HasValue properties are the only way to see the NULL.
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
				' AnoCivil lands at index 1, the slot AnoCivilColumn reads.
				schemaTable.Columns.Add(colvarAnoCivil)

                ' SubRefeicao takes index 2 and is the first Double column, so its property falls
                ' back to 0.0 rather than 0.
                Dim colvarSubRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSubRefeicao.ColumnName = "SubRefeicao"
                colvarSubRefeicao.DataType = DbType.Double
                colvarSubRefeicao.MaxLength = 0
                colvarSubRefeicao.AutoIncrement = False
                colvarSubRefeicao.IsNullable = True
                colvarSubRefeicao.IsPrimaryKey = False
                colvarSubRefeicao.IsForeignKey = False
                colvarSubRefeicao.IsReadOnly = False
				schemaTable.Columns.Add(colvarSubRefeicao)

                ' IndiceCemDocentes and IndiceCemNDocentes take indexes 3 and 4 and differ in name
                ' by a single N. A mix-up between them in a name string or an index accessor is
                ' easy to miss.
                Dim colvarIndiceCemDocentes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIndiceCemDocentes.ColumnName = "IndiceCemDocentes"
                colvarIndiceCemDocentes.DataType = DbType.Double
                colvarIndiceCemDocentes.MaxLength = 0
                colvarIndiceCemDocentes.AutoIncrement = False
                colvarIndiceCemDocentes.IsNullable = True
                colvarIndiceCemDocentes.IsPrimaryKey = False
                colvarIndiceCemDocentes.IsForeignKey = False
                colvarIndiceCemDocentes.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndiceCemDocentes)

                ' Index 4, declared exactly like IndiceCemDocentes at index 3.
                Dim colvarIndiceCemNDocentes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIndiceCemNDocentes.ColumnName = "IndiceCemNDocentes"
                colvarIndiceCemNDocentes.DataType = DbType.Double
                colvarIndiceCemNDocentes.MaxLength = 0
                colvarIndiceCemNDocentes.AutoIncrement = False
                colvarIndiceCemNDocentes.IsNullable = True
                colvarIndiceCemNDocentes.IsPrimaryKey = False
                colvarIndiceCemNDocentes.IsForeignKey = False
                colvarIndiceCemNDocentes.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndiceCemNDocentes)

                ' Eight Coef columns follow at indexes 5 to 12, in the order 1DDocente, 2DDocente,
                ' 1NDocente, 2NDocente, 1DNDocente, 2DNDocente, 1NNDocente, 2NNDocente. The typed
                ' accessors assume exactly that order.
                Dim colvarCoef1DDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef1DDocente.ColumnName = "Coef1DDocente"
                colvarCoef1DDocente.DataType = DbType.Double
                colvarCoef1DDocente.MaxLength = 0
                colvarCoef1DDocente.AutoIncrement = False
                colvarCoef1DDocente.IsNullable = True
                colvarCoef1DDocente.IsPrimaryKey = False
                colvarCoef1DDocente.IsForeignKey = False
                colvarCoef1DDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef1DDocente)

                ' Index 6. Declared exactly like Coef1DDocente; only the name differs.
                Dim colvarCoef2DDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef2DDocente.ColumnName = "Coef2DDocente"
                colvarCoef2DDocente.DataType = DbType.Double
                colvarCoef2DDocente.MaxLength = 0
                colvarCoef2DDocente.AutoIncrement = False
                colvarCoef2DDocente.IsNullable = True
                colvarCoef2DDocente.IsPrimaryKey = False
                colvarCoef2DDocente.IsForeignKey = False
                colvarCoef2DDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef2DDocente)

                ' Index 7. From here the letter before Docente switches from D to N for this pair.
                Dim colvarCoef1NDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef1NDocente.ColumnName = "Coef1NDocente"
                colvarCoef1NDocente.DataType = DbType.Double
                colvarCoef1NDocente.MaxLength = 0
                colvarCoef1NDocente.AutoIncrement = False
                colvarCoef1NDocente.IsNullable = True
                colvarCoef1NDocente.IsPrimaryKey = False
                colvarCoef1NDocente.IsForeignKey = False
                colvarCoef1NDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef1NDocente)

                Dim colvarCoef2NDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef2NDocente.ColumnName = "Coef2NDocente"
                colvarCoef2NDocente.DataType = DbType.Double
                colvarCoef2NDocente.MaxLength = 0
                colvarCoef2NDocente.AutoIncrement = False
                colvarCoef2NDocente.IsNullable = True
                colvarCoef2NDocente.IsPrimaryKey = False
                colvarCoef2NDocente.IsForeignKey = False
                colvarCoef2NDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef2NDocente)

                ' Index 9 starts the second group of four Coef columns, whose names carry DN or NN
                ' before Docente instead of a single letter.
                Dim colvarCoef1DNDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef1DNDocente.ColumnName = "Coef1DNDocente"
                colvarCoef1DNDocente.DataType = DbType.Double
                colvarCoef1DNDocente.MaxLength = 0
                colvarCoef1DNDocente.AutoIncrement = False
                colvarCoef1DNDocente.IsNullable = True
                colvarCoef1DNDocente.IsPrimaryKey = False
                colvarCoef1DNDocente.IsForeignKey = False
                colvarCoef1DNDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef1DNDocente)

                ' Index 10, paired with Coef1DNDocente.
                Dim colvarCoef2DNDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef2DNDocente.ColumnName = "Coef2DNDocente"
                colvarCoef2DNDocente.DataType = DbType.Double
                colvarCoef2DNDocente.MaxLength = 0
                colvarCoef2DNDocente.AutoIncrement = False
                colvarCoef2DNDocente.IsNullable = True
                colvarCoef2DNDocente.IsPrimaryKey = False
                colvarCoef2DNDocente.IsForeignKey = False
                colvarCoef2DNDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef2DNDocente)

                ' Index 11.
                Dim colvarCoef1NNDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef1NNDocente.ColumnName = "Coef1NNDocente"
                colvarCoef1NNDocente.DataType = DbType.Double
                colvarCoef1NNDocente.MaxLength = 0
                colvarCoef1NNDocente.AutoIncrement = False
                colvarCoef1NNDocente.IsNullable = True
                colvarCoef1NNDocente.IsPrimaryKey = False
                colvarCoef1NNDocente.IsForeignKey = False
                colvarCoef1NNDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef1NNDocente)

                ' Index 12, the last Coef column and the last Double before HorasDocente.
                Dim colvarCoef2NNDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCoef2NNDocente.ColumnName = "Coef2NNDocente"
                colvarCoef2NNDocente.DataType = DbType.Double
                colvarCoef2NNDocente.MaxLength = 0
                colvarCoef2NNDocente.AutoIncrement = False
                colvarCoef2NNDocente.IsNullable = True
                colvarCoef2NNDocente.IsPrimaryKey = False
                colvarCoef2NNDocente.IsForeignKey = False
                colvarCoef2NNDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarCoef2NNDocente)

                ' HorasDocente takes index 13, between the Coef block and the first Boolean
                ' column.
                Dim colvarHorasDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarHorasDocente.ColumnName = "HorasDocente"
                ' Declared as Int32, so only whole numbers are stored here, while NumHorasCGA is a
                ' Double and keeps fractions.
                colvarHorasDocente.DataType = DbType.Int32
                colvarHorasDocente.MaxLength = 0
                colvarHorasDocente.AutoIncrement = False
                colvarHorasDocente.IsNullable = True
                colvarHorasDocente.IsPrimaryKey = False
                colvarHorasDocente.IsForeignKey = False
                colvarHorasDocente.IsReadOnly = False
				schemaTable.Columns.Add(colvarHorasDocente)

                ' DescontoIRSDecimal, index 14, is the first of four Boolean columns. The others
                ' are DiuturnidadesDescontaDuodecimos, DuodecimosCGASobreVencBase and
                ' MesSubNatalPeloVencBase.
                Dim colvarDescontoIRSDecimal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDescontoIRSDecimal.ColumnName = "DescontoIRSDecimal"
                ' Stored as a Boolean flag, and a NULL here reads back as False.
                colvarDescontoIRSDecimal.DataType = DbType.Boolean
                colvarDescontoIRSDecimal.MaxLength = 0
                colvarDescontoIRSDecimal.AutoIncrement = False
                colvarDescontoIRSDecimal.IsNullable = True
                colvarDescontoIRSDecimal.IsPrimaryKey = False
                colvarDescontoIRSDecimal.IsForeignKey = False
                colvarDescontoIRSDecimal.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontoIRSDecimal)

                ' NumHorasCGA takes index 15.
                Dim colvarNumHorasCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumHorasCGA.ColumnName = "NumHorasCGA"
                colvarNumHorasCGA.DataType = DbType.Double
                colvarNumHorasCGA.MaxLength = 0
                colvarNumHorasCGA.AutoIncrement = False
                colvarNumHorasCGA.IsNullable = True
                colvarNumHorasCGA.IsPrimaryKey = False
                colvarNumHorasCGA.IsForeignKey = False
                colvarNumHorasCGA.IsReadOnly = False
				schemaTable.Columns.Add(colvarNumHorasCGA)

                ' CaixaReligiosa, index 16, and Seguro, index 17, are both nullable Doubles with
                ' the 0.0 fallback in their getters.
                Dim colvarCaixaReligiosa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCaixaReligiosa.ColumnName = "CaixaReligiosa"
                colvarCaixaReligiosa.DataType = DbType.Double
                colvarCaixaReligiosa.MaxLength = 0
                colvarCaixaReligiosa.AutoIncrement = False
                colvarCaixaReligiosa.IsNullable = True
                colvarCaixaReligiosa.IsPrimaryKey = False
                colvarCaixaReligiosa.IsForeignKey = False
                colvarCaixaReligiosa.IsReadOnly = False
				schemaTable.Columns.Add(colvarCaixaReligiosa)

                Dim colvarSeguro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSeguro.ColumnName = "Seguro"
                colvarSeguro.DataType = DbType.Double
                colvarSeguro.MaxLength = 0
                colvarSeguro.AutoIncrement = False
                colvarSeguro.IsNullable = True
                colvarSeguro.IsPrimaryKey = False
                colvarSeguro.IsForeignKey = False
                colvarSeguro.IsReadOnly = False
				schemaTable.Columns.Add(colvarSeguro)

                Dim colvarMesFeriasFicheiroCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMesFeriasFicheiroCGA.ColumnName = "MesFeriasFicheiroCGA"
                ' A plain integer with no range check in this class, and a NULL reads back as 0.
                ' The same holds for the other three MesFicheiro columns.
                colvarMesFeriasFicheiroCGA.DataType = DbType.Int32
                colvarMesFeriasFicheiroCGA.MaxLength = 0
                colvarMesFeriasFicheiroCGA.AutoIncrement = False
                colvarMesFeriasFicheiroCGA.IsNullable = True
                colvarMesFeriasFicheiroCGA.IsPrimaryKey = False
                colvarMesFeriasFicheiroCGA.IsForeignKey = False
                colvarMesFeriasFicheiroCGA.IsReadOnly = False
				schemaTable.Columns.Add(colvarMesFeriasFicheiroCGA)

                ' MesNatalFicheiroCGA, index 19, is set up exactly like MesFeriasFicheiroCGA at
                ' index 18.
                Dim colvarMesNatalFicheiroCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMesNatalFicheiroCGA.ColumnName = "MesNatalFicheiroCGA"
                colvarMesNatalFicheiroCGA.DataType = DbType.Int32
                colvarMesNatalFicheiroCGA.MaxLength = 0
                colvarMesNatalFicheiroCGA.AutoIncrement = False
                colvarMesNatalFicheiroCGA.IsNullable = True
                colvarMesNatalFicheiroCGA.IsPrimaryKey = False
                colvarMesNatalFicheiroCGA.IsForeignKey = False
                colvarMesNatalFicheiroCGA.IsReadOnly = False
				schemaTable.Columns.Add(colvarMesNatalFicheiroCGA)

                ' DiuturnidadesDescontaDuodecimos, index 20, is the second Boolean column. Its
                ' HasValue setter writes False on a NULL column.
                Dim colvarDiuturnidadesDescontaDuodecimos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDiuturnidadesDescontaDuodecimos.ColumnName = "DiuturnidadesDescontaDuodecimos"
                colvarDiuturnidadesDescontaDuodecimos.DataType = DbType.Boolean
                colvarDiuturnidadesDescontaDuodecimos.MaxLength = 0
                colvarDiuturnidadesDescontaDuodecimos.AutoIncrement = False
                colvarDiuturnidadesDescontaDuodecimos.IsNullable = True
                colvarDiuturnidadesDescontaDuodecimos.IsPrimaryKey = False
                colvarDiuturnidadesDescontaDuodecimos.IsForeignKey = False
                colvarDiuturnidadesDescontaDuodecimos.IsReadOnly = False
				schemaTable.Columns.Add(colvarDiuturnidadesDescontaDuodecimos)

                ' TaxaEntidadeCGA, index 21, is a Double, so a value such as 0.2375 keeps its
                ' fractional digits.
                Dim colvarTaxaEntidadeCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTaxaEntidadeCGA.ColumnName = "TaxaEntidadeCGA"
                colvarTaxaEntidadeCGA.DataType = DbType.Double
                colvarTaxaEntidadeCGA.MaxLength = 0
                colvarTaxaEntidadeCGA.AutoIncrement = False
                colvarTaxaEntidadeCGA.IsNullable = True
                colvarTaxaEntidadeCGA.IsPrimaryKey = False
                colvarTaxaEntidadeCGA.IsForeignKey = False
                colvarTaxaEntidadeCGA.IsReadOnly = False
				schemaTable.Columns.Add(colvarTaxaEntidadeCGA)

                ' DuodecimosCGASobreVencBase, index 22, is the third Boolean column.
                Dim colvarDuodecimosCGASobreVencBase As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDuodecimosCGASobreVencBase.ColumnName = "DuodecimosCGASobreVencBase"
                colvarDuodecimosCGASobreVencBase.DataType = DbType.Boolean
                colvarDuodecimosCGASobreVencBase.MaxLength = 0
                colvarDuodecimosCGASobreVencBase.AutoIncrement = False
                colvarDuodecimosCGASobreVencBase.IsNullable = True
                colvarDuodecimosCGASobreVencBase.IsPrimaryKey = False
                colvarDuodecimosCGASobreVencBase.IsForeignKey = False
                colvarDuodecimosCGASobreVencBase.IsReadOnly = False
				schemaTable.Columns.Add(colvarDuodecimosCGASobreVencBase)

                ' IsencaoIRSAbonoFalhas, index 23, is another nullable Double.
                Dim colvarIsencaoIRSAbonoFalhas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIsencaoIRSAbonoFalhas.ColumnName = "IsencaoIRSAbonoFalhas"
                colvarIsencaoIRSAbonoFalhas.DataType = DbType.Double
                colvarIsencaoIRSAbonoFalhas.MaxLength = 0
                colvarIsencaoIRSAbonoFalhas.AutoIncrement = False
                colvarIsencaoIRSAbonoFalhas.IsNullable = True
                colvarIsencaoIRSAbonoFalhas.IsPrimaryKey = False
                colvarIsencaoIRSAbonoFalhas.IsForeignKey = False
                colvarIsencaoIRSAbonoFalhas.IsReadOnly = False
				schemaTable.Columns.Add(colvarIsencaoIRSAbonoFalhas)

                ' MesFeriasFicheiroIRS, index 24, and MesNatalFicheiroIRS, index 25, mirror the
                ' CGA pair at indexes 18 and 19.
                Dim colvarMesFeriasFicheiroIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMesFeriasFicheiroIRS.ColumnName = "MesFeriasFicheiroIRS"
                colvarMesFeriasFicheiroIRS.DataType = DbType.Int32
                colvarMesFeriasFicheiroIRS.MaxLength = 0
                colvarMesFeriasFicheiroIRS.AutoIncrement = False
                colvarMesFeriasFicheiroIRS.IsNullable = True
                colvarMesFeriasFicheiroIRS.IsPrimaryKey = False
                colvarMesFeriasFicheiroIRS.IsForeignKey = False
                colvarMesFeriasFicheiroIRS.IsReadOnly = False
				schemaTable.Columns.Add(colvarMesFeriasFicheiroIRS)

                Dim colvarMesNatalFicheiroIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMesNatalFicheiroIRS.ColumnName = "MesNatalFicheiroIRS"
                colvarMesNatalFicheiroIRS.DataType = DbType.Int32
                colvarMesNatalFicheiroIRS.MaxLength = 0
                colvarMesNatalFicheiroIRS.AutoIncrement = False
                colvarMesNatalFicheiroIRS.IsNullable = True
                colvarMesNatalFicheiroIRS.IsPrimaryKey = False
                colvarMesNatalFicheiroIRS.IsForeignKey = False
                colvarMesNatalFicheiroIRS.IsReadOnly = False
				schemaTable.Columns.Add(colvarMesNatalFicheiroIRS)

                ' Despite sharing the Mes prefix with the four MesFicheiro columns, this one is
                ' declared Boolean. Its property falls back to False rather than 0, and its
                ' HasValue setter writes False.
                Dim colvarMesSubNatalPeloVencBase As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMesSubNatalPeloVencBase.ColumnName = "MesSubNatalPeloVencBase"
                colvarMesSubNatalPeloVencBase.DataType = DbType.Boolean
                colvarMesSubNatalPeloVencBase.MaxLength = 0
                colvarMesSubNatalPeloVencBase.AutoIncrement = False
                colvarMesSubNatalPeloVencBase.IsNullable = True
                colvarMesSubNatalPeloVencBase.IsPrimaryKey = False
                colvarMesSubNatalPeloVencBase.IsForeignKey = False
                colvarMesSubNatalPeloVencBase.IsReadOnly = False
				schemaTable.Columns.Add(colvarMesSubNatalPeloVencBase)

                ' The six audit columns are ordinary nullable columns here. Insert and Update
                ' write them from their arguments like any other field.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' CreatedOn opens the audit group at index 27. The six audit columns run to index
                ' 32 in the pattern On, By, On, By, On, By.
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' DateTime columns are read through DateTime?, and a NULL turns into the fixed
                ' fallback date inside the getter.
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
                ' Non-Unicode text of at most 100 characters, like ModifiedBy and DeletedBy.
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The CreatedBy setter passes its String to SetColumnValue unchanged, so this
                ' class does not shorten a value longer than 100 characters.
                colvarCreatedBy.MaxLength = 100
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' ModifiedOn, index 29, is declared like CreatedOn.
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
                ' ModifiedBy, index 30, carries the same 100-character AnsiString settings as
                ' CreatedBy.
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 100
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

                ' A deleted-on time is only a column here; nothing in this class filters rows by
                ' it.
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
                ' DeletedBy, index 32, is the last column added and the highest index any typed
                ' accessor uses.
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned before the provider registration. The provider name and
                ' the table name used here must stay identical to those given when the schema
                ' table was created above.
                BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Tabelas",schemaTable)
            End If
        End Sub
#End Region

#Region "Query Accessor"
	    ''' <summary>
	    ''' Going through Schema rather than BaseSchema makes sure the table has been built and
	    ''' registered before the query uses it.
	    ''' </summary>
	    Public Shared Function CreateQuery() As Query
            ' Each call builds a new Query over the shared table, so each caller starts from its
            ' own Query instance.
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"
		''' <summary>
		''' The only property with no nullable fallback, because ID can never be NULL. The XML
		''' attribute is named "Id" while the database column is "ID".
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				' Columns.Id resolves to the name ID, so the key is read through the same by-name
				' lookup every other property uses.
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(value As Integer)
				' Update relies on this setter to point its save at an existing row.
				SetColumnValue(Columns.Id, value)
			End Set
		End Property

		''' <summary>
		''' For every value property the attribute name equals the property name, so the XML form of
		''' a record carries one attribute per column property and none for the HasValue flags.
		''' </summary>
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Integer
			Get
				' A NULL column reads back as 0, so a 0 here does not prove the column holds 0;
				' AnoCivilHasValue tells the two apart. The same fallback applies to every
				' nullable numeric property below.
				Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
				' Example: a stored 7 returns 7, a stored 0 returns 0, and NULL returns 0 as well.
				Return If(tmp.HasValue, tmp.Value, 0)
			End Get
			Set(value As Integer)
				' The parameter is a plain Integer, so this setter always writes a non-NULL value.
				' Only AnoCivilHasValue can write NULL.
				SetColumnValue(Columns.AnoCivil, value)
			End Set
		 End Property 

		''' <summary>
		''' Excluded from XML, so serialized output carries only the fallback value. A NULL column
		''' and a stored 0 produce the same attribute, and the difference is lost in the XML.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoCivilHasValue As Boolean
			Get
				' Reads the nullable value directly, because going through AnoCivil would already
				' have turned NULL into 0.
				Return GetColumnValue(Of Integer?)(Columns.AnoCivil).HasValue
			End Get
			Set(value As Boolean)
				' Setting False stores NULL. Setting True writes 0 only when the column is NULL,
				' and otherwise keeps the current value. Example: with HorasDocente NULL,
				' HorasDocente reads 0 and HorasDocenteHasValue reads False. Setting
				' HorasDocenteHasValue to True then stores 0. With 22 stored, setting it to True
				' leaves 22. Every HasValue property below follows this pattern.
				Dim tmpValue = GetColumnValue(Of Integer?)(Columns.AnoCivil)
				' Clearing ignores the current value: a stored 7 is replaced by NULL just as a
				' stored 0 is.
				If Not value Then
					SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' Reached only when value is True and the column is NULL. True on a filled
					' column writes nothing at all.
					SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same pair of properties as AnoCivil, but over Double? with 0.0 as the fallback.
		''' </summary>
		<XmlAttribute("SubRefeicao")> _
		Public Property SubRefeicao As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.SubRefeicao)
				' Example: a stored 4.27 returns 4.27, and NULL returns 0.0.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				' No range check is made here; a negative number is passed to SetColumnValue as it
				' is.
				SetColumnValue(Columns.SubRefeicao, value)
			End Set
		 End Property 

		''' <summary>
		''' When a record is read back from XML, the SubRefeicao attribute goes through its setter,
		''' so a column that was NULL before serialization comes back holding 0.0.
		''' </summary>
		<XmlIgnore()> _
		Public Property SubRefeicaoHasValue As Boolean
			Get
				' True while the column holds any number, a stored 0.0 included.
				Return GetColumnValue(Of Double?)(Columns.SubRefeicao).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.SubRefeicao)
				' After this branch, SubRefeicao reads 0.0 and SubRefeicaoHasValue reads False.
				If Not value Then
					SetColumnValue(Columns.SubRefeicao, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.SubRefeicao, 0)
				End If
			End Set
		End Property

		<XmlAttribute("IndiceCemDocentes")> _
		Public Property IndiceCemDocentes As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.IndiceCemDocentes)
				' Assigning IndiceCemDocentes any Double, 0.0 included, makes
				' IndiceCemDocentesHasValue read True afterwards.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.IndiceCemDocentes, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property IndiceCemDocentesHasValue As Boolean
			Get
				' Together with IndiceCemDocentes, this is the only way to tell a NULL column from
				' a stored 0.0.
				Return GetColumnValue(Of Double?)(Columns.IndiceCemDocentes).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.IndiceCemDocentes)
				If Not value Then
					SetColumnValue(Columns.IndiceCemDocentes, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.IndiceCemDocentes, 0)
				End If
			End Set
		End Property

		<XmlAttribute("IndiceCemNDocentes")> _
		Public Property IndiceCemNDocentes As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.IndiceCemNDocentes)
				' Example: a stored 0.0 and a NULL both return 0.0 here, while
				' IndiceCemNDocentesHasValue returns True for the first and False for the second.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				' Writes the Double as given, making the column non-NULL even when the value is
				' 0.0.
				SetColumnValue(Columns.IndiceCemNDocentes, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property IndiceCemNDocentesHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.IndiceCemNDocentes).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.IndiceCemNDocentes)
				If Not value Then
					SetColumnValue(Columns.IndiceCemNDocentes, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.IndiceCemNDocentes, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef1DDocente")> _
		Public Property Coef1DDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef1DDocente)
				' Example: after Coef1DDocente is set to 1.5 it reads 1.5. Once
				' Coef1DDocenteHasValue is set to False it reads 0.0.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef1DDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef1DDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef1DDocente).HasValue
			End Get
			Set(value As Boolean)
				' The current value is read first because the True branch must know whether the
				' column is already filled before it writes anything.
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef1DDocente)
				If Not value Then
					SetColumnValue(Columns.Coef1DDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef1DDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef2DDocente")> _
		Public Property Coef2DDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef2DDocente)
				' Coef2DDocente follows the same fallback rule as Coef1DDocente, so the two can be
				' compared only after checking both HasValue properties.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef2DDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef2DDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef2DDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef2DDocente)
				If Not value Then
					SetColumnValue(Columns.Coef2DDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef2DDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef1NDocente")> _
		Public Property Coef1NDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef1NDocente)
				' A NULL in Coef1NDocente reads as 0.0, the same as a stored zero.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef1NDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef1NDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef1NDocente).HasValue
			End Get
			Set(value As Boolean)
				' Setting True on a filled column leaves the stored number untouched. Example: 2.5
				' stays 2.5.
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef1NDocente)
				If Not value Then
					SetColumnValue(Columns.Coef1NDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef1NDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef2NDocente")> _
		Public Property Coef2NDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef2NDocente)
				' Reads index 8's column by name, not by position; the Columns.Coef2NDocente
				' string is what links the two.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef2NDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef2NDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef2NDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef2NDocente)
				If Not value Then
					SetColumnValue(Columns.Coef2NDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef2NDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef1DNDocente")> _
		Public Property Coef1DNDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef1DNDocente)
				' Example: with Coef1DNDocente NULL, this returns 0.0. Setting
				' Coef1DNDocenteHasValue to True then stores 0.0 and the getter still returns 0.0.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef1DNDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef1DNDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef1DNDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef1DNDocente)
				If Not value Then
					SetColumnValue(Columns.Coef1DNDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef1DNDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef2DNDocente")> _
		Public Property Coef2DNDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef2DNDocente)
				' Same getter pattern as the other Coef properties, over the Coef2DNDocente
				' column.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef2DNDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef2DNDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef2DNDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef2DNDocente)
				If Not value Then
					SetColumnValue(Columns.Coef2DNDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef2DNDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef1NNDocente")> _
		Public Property Coef1NNDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef1NNDocente)
				' A NULL Coef1NNDocente returns 0.0, and only Coef1NNDocenteHasValue reveals the
				' NULL.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef1NNDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef1NNDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef1NNDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef1NNDocente)
				If Not value Then
					SetColumnValue(Columns.Coef1NNDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef1NNDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Coef2NNDocente")> _
		Public Property Coef2NNDocente As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Coef2NNDocente)
				' Coef2NNDocente is the last of the eight Coef properties and follows the same
				' Double? fallback.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Coef2NNDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property Coef2NNDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Coef2NNDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Coef2NNDocente)
				If Not value Then
					SetColumnValue(Columns.Coef2NNDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Coef2NNDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("HorasDocente")> _
		Public Property HorasDocente As Integer
			Get
				Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.HorasDocente)
				' Example: a stored 20 returns 20, and a NULL returns 0.
				Return If(tmp.HasValue, tmp.Value, 0)
			End Get
			Set(value As Integer)
				' The Integer parameter means a fractional hour count has to be converted by the
				' caller before it reaches this column.
				SetColumnValue(Columns.HorasDocente, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property HorasDocenteHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.HorasDocente).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Integer?)(Columns.HorasDocente)
				If Not value Then
					SetColumnValue(Columns.HorasDocente, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.HorasDocente, 0)
				End If
			End Set
		End Property

		<XmlAttribute("DescontoIRSDecimal")> _
		Public Property DescontoIRSDecimal As Boolean
			Get
				Dim tmp As Boolean? = GetColumnValue(Of Boolean?)(Columns.DescontoIRSDecimal)
				' A NULL flag reads as False, so False here can also mean the column is empty.
				' DescontoIRSDecimalHasValue tells the two apart, and the other Boolean properties
				' work the same way.
				Return If(tmp.HasValue, tmp.Value, CType(False,Boolean))
			End Get
			Set(value As Boolean)
				' The Boolean parameter cannot carry NULL. Assigning False stores a real False,
				' which DescontoIRSDecimalHasValue then reports as present.
				SetColumnValue(Columns.DescontoIRSDecimal, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property DescontoIRSDecimalHasValue As Boolean
			Get
				' True for a stored True and for a stored False; only NULL gives False.
				Return GetColumnValue(Of Boolean?)(Columns.DescontoIRSDecimal).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Boolean?)(Columns.DescontoIRSDecimal)
				If Not value Then
					' Example: with True stored, setting DescontoIRSDecimalHasValue to False
					' leaves the flag NULL, and DescontoIRSDecimal then reads False.
					SetColumnValue(Columns.DescontoIRSDecimal, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' Setting DescontoIRSDecimalHasValue to True on a NULL flag stores False, not
					' True. It only makes the column non-NULL.
					SetColumnValue(Columns.DescontoIRSDecimal, False)
				End If
			End Set
		End Property

		<XmlAttribute("NumHorasCGA")> _
		Public Property NumHorasCGA As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.NumHorasCGA)
				' Example: a stored 12.5 returns 12.5, while a NULL returns 0.0.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.NumHorasCGA, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property NumHorasCGAHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.NumHorasCGA).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.NumHorasCGA)
				If Not value Then
					SetColumnValue(Columns.NumHorasCGA, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.NumHorasCGA, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CaixaReligiosa")> _
		Public Property CaixaReligiosa As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.CaixaReligiosa)
				' A NULL CaixaReligiosa reads 0.0, so a sum over several records treats NULL as
				' zero unless CaixaReligiosaHasValue is checked.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.CaixaReligiosa, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property CaixaReligiosaHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.CaixaReligiosa).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.CaixaReligiosa)
				If Not value Then
					SetColumnValue(Columns.CaixaReligiosa, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.CaixaReligiosa, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Seguro")> _
		Public Property Seguro As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.Seguro)
				' Same Double? fallback as CaixaReligiosa, over the Seguro column.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Seguro, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property SeguroHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Seguro).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.Seguro)
				If Not value Then
					SetColumnValue(Columns.Seguro, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Seguro, 0)
				End If
			End Set
		End Property

		<XmlAttribute("MesFeriasFicheiroCGA")> _
		Public Property MesFeriasFicheiroCGA As Integer
			Get
				Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.MesFeriasFicheiroCGA)
				' Example: a stored 6 returns 6, and NULL returns 0, a value outside any 1 to 12
				' range.
				Return If(tmp.HasValue, tmp.Value, 0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.MesFeriasFicheiroCGA, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property MesFeriasFicheiroCGAHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.MesFeriasFicheiroCGA).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Integer?)(Columns.MesFeriasFicheiroCGA)
				If Not value Then
					SetColumnValue(Columns.MesFeriasFicheiroCGA, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.MesFeriasFicheiroCGA, 0)
				End If
			End Set
		End Property

		<XmlAttribute("MesNatalFicheiroCGA")> _
		Public Property MesNatalFicheiroCGA As Integer
			Get
				Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.MesNatalFicheiroCGA)
				' Same Integer? fallback as MesFeriasFicheiroCGA, so 0 can mean NULL here too.
				Return If(tmp.HasValue, tmp.Value, 0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.MesNatalFicheiroCGA, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property MesNatalFicheiroCGAHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.MesNatalFicheiroCGA).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Integer?)(Columns.MesNatalFicheiroCGA)
				If Not value Then
					SetColumnValue(Columns.MesNatalFicheiroCGA, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.MesNatalFicheiroCGA, 0)
				End If
			End Set
		End Property

		<XmlAttribute("DiuturnidadesDescontaDuodecimos")> _
		Public Property DiuturnidadesDescontaDuodecimos As Boolean
			Get
				Dim tmp As Boolean? = GetColumnValue(Of Boolean?)(Columns.DiuturnidadesDescontaDuodecimos)
				' A NULL flag reads False, the same as a stored False.
				Return If(tmp.HasValue, tmp.Value, CType(False,Boolean))
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.DiuturnidadesDescontaDuodecimos, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property DiuturnidadesDescontaDuodecimosHasValue As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.DiuturnidadesDescontaDuodecimos).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Boolean?)(Columns.DiuturnidadesDescontaDuodecimos)
				If Not value Then
					SetColumnValue(Columns.DiuturnidadesDescontaDuodecimos, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' Writes False on a NULL column, so the flag becomes present but stays off.
					SetColumnValue(Columns.DiuturnidadesDescontaDuodecimos, False)
				End If
			End Set
		End Property

		<XmlAttribute("TaxaEntidadeCGA")> _
		Public Property TaxaEntidadeCGA As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidadeCGA)
				' Example: a stored 0.2375 returns 0.2375, and NULL returns 0.0.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.TaxaEntidadeCGA, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property TaxaEntidadeCGAHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaEntidadeCGA).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.TaxaEntidadeCGA)
				If Not value Then
					SetColumnValue(Columns.TaxaEntidadeCGA, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.TaxaEntidadeCGA, 0)
				End If
			End Set
		End Property

		<XmlAttribute("DuodecimosCGASobreVencBase")> _
		Public Property DuodecimosCGASobreVencBase As Boolean
			Get
				Dim tmp As Boolean? = GetColumnValue(Of Boolean?)(Columns.DuodecimosCGASobreVencBase)
				' NULL and False both read False here, and only DuodecimosCGASobreVencBaseHasValue
				' tells them apart.
				Return If(tmp.HasValue, tmp.Value, CType(False,Boolean))
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.DuodecimosCGASobreVencBase, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property DuodecimosCGASobreVencBaseHasValue As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.DuodecimosCGASobreVencBase).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Boolean?)(Columns.DuodecimosCGASobreVencBase)
				If Not value Then
					SetColumnValue(Columns.DuodecimosCGASobreVencBase, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.DuodecimosCGASobreVencBase, False)
				End If
			End Set
		End Property

		<XmlAttribute("IsencaoIRSAbonoFalhas")> _
		Public Property IsencaoIRSAbonoFalhas As Double
			Get
				Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.IsencaoIRSAbonoFalhas)
				' Same Double? fallback pattern as the other nullable Double properties.
				Return If(tmp.HasValue, tmp.Value, 0.0)
			End Get
			Set(value As Double)
				SetColumnValue(Columns.IsencaoIRSAbonoFalhas, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property IsencaoIRSAbonoFalhasHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.IsencaoIRSAbonoFalhas).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Double?)(Columns.IsencaoIRSAbonoFalhas)
				If Not value Then
					SetColumnValue(Columns.IsencaoIRSAbonoFalhas, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.IsencaoIRSAbonoFalhas, 0)
				End If
			End Set
		End Property

		<XmlAttribute("MesFeriasFicheiroIRS")> _
		Public Property MesFeriasFicheiroIRS As Integer
			Get
				Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.MesFeriasFicheiroIRS)
				' Integer? fallback to 0, like the CGA pair of Mes columns.
				Return If(tmp.HasValue, tmp.Value, 0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.MesFeriasFicheiroIRS, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property MesFeriasFicheiroIRSHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.MesFeriasFicheiroIRS).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Integer?)(Columns.MesFeriasFicheiroIRS)
				If Not value Then
					SetColumnValue(Columns.MesFeriasFicheiroIRS, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.MesFeriasFicheiroIRS, 0)
				End If
			End Set
		End Property

		<XmlAttribute("MesNatalFicheiroIRS")> _
		Public Property MesNatalFicheiroIRS As Integer
			Get
				Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.MesNatalFicheiroIRS)
				' A stored 12 returns 12, and NULL returns 0.
				Return If(tmp.HasValue, tmp.Value, 0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.MesNatalFicheiroIRS, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property MesNatalFicheiroIRSHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.MesNatalFicheiroIRS).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Integer?)(Columns.MesNatalFicheiroIRS)
				If Not value Then
					SetColumnValue(Columns.MesNatalFicheiroIRS, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.MesNatalFicheiroIRS, 0)
				End If
			End Set
		End Property

		<XmlAttribute("MesSubNatalPeloVencBase")> _
		Public Property MesSubNatalPeloVencBase As Boolean
			Get
				Dim tmp As Boolean? = GetColumnValue(Of Boolean?)(Columns.MesSubNatalPeloVencBase)
				' Although the name begins with Mes, this is a Boolean, so a NULL reads False
				' rather than 0.
				Return If(tmp.HasValue, tmp.Value, CType(False,Boolean))
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.MesSubNatalPeloVencBase, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property MesSubNatalPeloVencBaseHasValue As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.MesSubNatalPeloVencBase).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of Boolean?)(Columns.MesSubNatalPeloVencBase)
				If Not value Then
					SetColumnValue(Columns.MesSubNatalPeloVencBase, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' Writes False on a NULL column, exactly like the other Boolean HasValue
					' setters.
					SetColumnValue(Columns.MesSubNatalPeloVencBase, False)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' A NULL date reads back as the fixed fallback date constructed here. Setting
				' CreatedOnHasValue to True on a NULL column stores that same value. Checking
				' CreatedOnHasValue is therefore the reliable test, not comparing against the
				' date. ModifiedOn and DeletedOn behave identically.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				' A DateTime always carries a value, so this setter cannot store NULL;
				' CreatedOnHasValue set to False is the only way back to NULL.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				' Reads straight from the column so that a NULL is not hidden behind the fallback
				' date.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					' Example: clearing a stored creation time makes CreatedOn return the fallback
					' date and CreatedOnHasValue return False.
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' This writes the same date the getter uses as its fallback, so CreatedOn
					' reads the same value before and after. Only CreatedOnHasValue changes, from
					' False to True.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' String columns have no HasValue companion and no fallback; the getter returns what
		''' GetColumnValue gives for the column.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				' The string is passed on as given, Nothing included, with no trimming and no
				' check against the 100-character column length.
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				' Same fallback date as CreatedOn, so comparing ModifiedOn with CreatedOn on NULL
				' columns compares two fallback dates.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				' Any DateTime passed here becomes a real stored value, and ModifiedOnHasValue
				' reads True afterwards.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' Like CreatedOnHasValue, this writes the fallback date. ModifiedOn reads the
					' same value before and after, and only ModifiedOnHasValue changes.
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				' Same plain pass-through as CreatedBy, with no fallback value.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				' A NULL DeletedOn reads as the fallback date, so DeletedOnHasValue is the test
				' for whether a deleted-on time was ever stored.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				' Storing any date here, the fallback date included, makes DeletedOnHasValue read
				' True.
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		 End Property 

		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
			End Get
			Set(value As Boolean)
				Dim tmpValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not tmpValue.HasValue Then
					' Writes the fallback date, the same value the getter already showed for the
					' NULL column.
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(value As String)
				' The value goes to the column unchanged, Nothing included.
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"

		'no foreign key tables defined (0)

#End Region

#Region "Shared Methods"

		''' <summary>
		''' Every parameter is a non-nullable value or a String, so this method cannot leave a
		''' numeric, flag or date column NULL. To store NULL, use an instance and the matching
		''' HasValue property instead. ID is not among the parameters, and as an auto-increment key
		''' its value comes from the database on insert.
		''' </summary>
		Public Shared Sub Insert(varAnoCivil As Integer,varSubRefeicao As Double,varIndiceCemDocentes As Double,varIndiceCemNDocentes As Double,varCoef1DDocente As Double,varCoef2DDocente As Double,varCoef1NDocente As Double,varCoef2NDocente As Double,varCoef1DNDocente As Double,varCoef2DNDocente As Double,varCoef1NNDocente As Double,varCoef2NNDocente As Double,varHorasDocente As Integer,varDescontoIRSDecimal As Boolean,varNumHorasCGA As Double,varCaixaReligiosa As Double,varSeguro As Double,varMesFeriasFicheiroCGA As Integer,varMesNatalFicheiroCGA As Integer,varDiuturnidadesDescontaDuodecimos As Boolean,varTaxaEntidadeCGA As Double,varDuodecimosCGASobreVencBase As Boolean,varIsencaoIRSAbonoFalhas As Double,varMesFeriasFicheiroIRS As Integer,varMesNatalFicheiroIRS As Integer,varMesSubNatalPeloVencBase As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' The parameterless constructor has already run SetDefaults and MarkNew, so the Save
			' below inserts. Each assignment that follows overwrites the default for its column.
			Dim item As New Tabela()

			' Each assignment goes through the typed setter, so every numeric, flag and date
			' column of the new row is written as non-NULL.
			item.AnoCivil = varAnoCivil

			item.SubRefeicao = varSubRefeicao

			' Example: passing 0.0 for varIndiceCemDocentes stores 0.0, and
			' IndiceCemDocentesHasValue on that row reads True, not False.
			item.IndiceCemDocentes = varIndiceCemDocentes

			item.IndiceCemNDocentes = varIndiceCemNDocentes

			item.Coef1DDocente = varCoef1DDocente

			item.Coef2DDocente = varCoef2DDocente

			item.Coef1NDocente = varCoef1NDocente

			item.Coef2NDocente = varCoef2NDocente

			item.Coef1DNDocente = varCoef1DNDocente

			item.Coef2DNDocente = varCoef2DNDocente

			item.Coef1NNDocente = varCoef1NNDocente

			item.Coef2NNDocente = varCoef2NNDocente

			' varHorasDocente is an Integer, so a fractional count has to be converted by the
			' caller before Insert is called.
			item.HorasDocente = varHorasDocente

			' False is stored as a real False; no parameter value leaves the flag NULL.
			item.DescontoIRSDecimal = varDescontoIRSDecimal

			item.NumHorasCGA = varNumHorasCGA

			item.CaixaReligiosa = varCaixaReligiosa

			item.Seguro = varSeguro

			' The MesFicheiro parameters are stored as passed, with no range check; 13 or -1 would
			' be written as they are.
			item.MesFeriasFicheiroCGA = varMesFeriasFicheiroCGA

			item.MesNatalFicheiroCGA = varMesNatalFicheiroCGA

			item.DiuturnidadesDescontaDuodecimos = varDiuturnidadesDescontaDuodecimos

			item.TaxaEntidadeCGA = varTaxaEntidadeCGA

			item.DuodecimosCGASobreVencBase = varDuodecimosCGASobreVencBase

			item.IsencaoIRSAbonoFalhas = varIsencaoIRSAbonoFalhas

			item.MesFeriasFicheiroIRS = varMesFeriasFicheiroIRS

			item.MesNatalFicheiroIRS = varMesNatalFicheiroIRS

			item.MesSubNatalPeloVencBase = varMesSubNatalPeloVencBase

			' Passing the getter's fallback date still stores a real date, and CreatedOnHasValue
			' reads True on the new row.
			item.CreatedOn = varCreatedOn

			' The String parameters are the only ones that accept Nothing, and their setters pass
			' it on unchanged.
			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' The new row always gets a non-NULL DeletedOn equal to varDeletedOn.
			item.DeletedOn = varDeletedOn

			' Last assignment: all 32 non-key columns are set before the save below.
			item.DeletedBy = varDeletedBy

		   ' Inside an ASP.NET request the web user's name is handed to Save. Outside a request
		   ' HttpContext.Current is Nothing, so the name comes from the thread principal instead.
		   If System.Web.HttpContext.Current IsNot Nothing Then
            ' Identity.Name is read at save time, so the name is that of the user in the request
            ' that called Insert.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
           Else
            ' Used when no web request is in progress; the name then depends on the principal set
            ' on the calling thread.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
           End If
        End Sub

		''' <summary>
		''' Update never reads the existing row. It builds a fresh record, fills every column from
		''' the arguments and marks it as not new, so the save writes all 32 non-key columns of the
		''' row whose ID equals varId. Any column the caller does not mean to change must be passed
		''' with its current value, or it is replaced. This includes CreatedOn, CreatedBy and the
		''' deleted fields.
		''' </summary>
		Public Shared Sub Update(varId As Integer,varAnoCivil As Integer,varSubRefeicao As Double,varIndiceCemDocentes As Double,varIndiceCemNDocentes As Double,varCoef1DDocente As Double,varCoef2DDocente As Double,varCoef1NDocente As Double,varCoef2NDocente As Double,varCoef1DNDocente As Double,varCoef2DNDocente As Double,varCoef1NNDocente As Double,varCoef2NNDocente As Double,varHorasDocente As Integer,varDescontoIRSDecimal As Boolean,varNumHorasCGA As Double,varCaixaReligiosa As Double,varSeguro As Double,varMesFeriasFicheiroCGA As Integer,varMesNatalFicheiroCGA As Integer,varDiuturnidadesDescontaDuodecimos As Boolean,varTaxaEntidadeCGA As Double,varDuodecimosCGASobreVencBase As Boolean,varIsencaoIRSAbonoFalhas As Double,varMesFeriasFicheiroIRS As Integer,varMesNatalFicheiroIRS As Integer,varMesSubNatalPeloVencBase As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Built with the parameterless constructor, so it starts with defaults and marked new.
			' The assignments below overwrite every column, and the IsNew line further down
			' switches the save to an update.
			Dim item As New Tabela()

				' Id is the primary key and is what selects the row this save writes to.
				item.Id = varId

				' From here every assignment replaces what the constructor left in its column.
				' Dropping one would let that leftover value be written over the stored column.
				item.AnoCivil = varAnoCivil

				item.SubRefeicao = varSubRefeicao

				item.IndiceCemDocentes = varIndiceCemDocentes

				item.IndiceCemNDocentes = varIndiceCemNDocentes

				item.Coef1DDocente = varCoef1DDocente

				item.Coef2DDocente = varCoef2DDocente

				item.Coef1NDocente = varCoef1NDocente

				item.Coef2NDocente = varCoef2NDocente

				item.Coef1DNDocente = varCoef1DNDocente

				item.Coef2DNDocente = varCoef2DNDocente

				item.Coef1NNDocente = varCoef1NNDocente

				item.Coef2NNDocente = varCoef2NNDocente

				' As in Insert, HorasDocente takes only whole numbers.
				item.HorasDocente = varHorasDocente

				' A Boolean argument can only write True or False, so Update cannot set this flag
				' back to NULL.
				item.DescontoIRSDecimal = varDescontoIRSDecimal

				item.NumHorasCGA = varNumHorasCGA

				item.CaixaReligiosa = varCaixaReligiosa

				' Example: to change only Seguro, a caller loads the row first and passes every
				' stored value back unchanged except the new Seguro.
				item.Seguro = varSeguro

				item.MesFeriasFicheiroCGA = varMesFeriasFicheiroCGA

				item.MesNatalFicheiroCGA = varMesNatalFicheiroCGA

				item.DiuturnidadesDescontaDuodecimos = varDiuturnidadesDescontaDuodecimos

				item.TaxaEntidadeCGA = varTaxaEntidadeCGA

				item.DuodecimosCGASobreVencBase = varDuodecimosCGASobreVencBase

				item.IsencaoIRSAbonoFalhas = varIsencaoIRSAbonoFalhas

				item.MesFeriasFicheiroIRS = varMesFeriasFicheiroIRS

				item.MesNatalFicheiroIRS = varMesNatalFicheiroIRS

				item.MesSubNatalPeloVencBase = varMesSubNatalPeloVencBase

				item.CreatedOn = varCreatedOn

				item.CreatedBy = varCreatedBy

				' ModifiedOn comes from the caller, not from a clock, so passing the old value
				' leaves it unchanged.
				item.ModifiedOn = varModifiedOn

				item.ModifiedBy = varModifiedBy

				' A DateTime cannot be Nothing, so Update cannot clear DeletedOn. Only an instance
				' with DeletedOnHasValue set to False can.
				item.DeletedOn = varDeletedOn

				' DeletedBy, like the other two By columns, is replaced by whatever string is
				' passed, Nothing included.
				item.DeletedBy = varDeletedBy

			' Without this, the record built by the parameterless constructor is still marked new,
			' and Save would insert a second row instead of updating the one with this Id. It has
			' to come after Id is set and before Save is called.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				' The user name is chosen the same way as in Insert.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub


#End Region

#Region "Typed Columns"

		''' <summary>
		''' The typed column accessors read by position, not by name. Position n is the nth
		''' Columns.Add in GetTableSchema, counting from 0. ID is 0 and AnoCivil is 1. DeletedBy is
		''' 32, the last of 33 columns. Adding, removing or reordering a column there shifts every
		''' index after it, so these accessors must be renumbered with it.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		''' <summary>
		''' This accessor and all those below go through Schema, so they build the table on first
		''' use even when no Tabela has been constructed.
		''' </summary>
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				' ID sits at index 0, so each data column's index is one more than its position
				' among the data columns.
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property SubRefeicaoColumn() As TableSchema.TableColumn
			Get
				' Index 2 is SubRefeicao, the first Double column.
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property IndiceCemDocentesColumn() As TableSchema.TableColumn
			Get
				' Index 3 is IndiceCemDocentes, directly before IndiceCemNDocentes at 4.
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property IndiceCemNDocentesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property Coef1DDocenteColumn() As TableSchema.TableColumn
			Get
				' Indexes 5 to 12 hold the eight Coef columns in their Add order. Swapping two Add
				' calls would make two of these accessors return each other's column.
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property Coef2DDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property Coef1NDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property Coef2NDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property Coef1DNDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property Coef2DNDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property Coef1NNDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property Coef2NNDocenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property HorasDocenteColumn() As TableSchema.TableColumn
			Get
				' Index 13 is the Int32 column that sits between the Coef block and
				' DescontoIRSDecimal.
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property DescontoIRSDecimalColumn() As TableSchema.TableColumn
			Get
				' Index 14 is the first of the four Boolean columns.
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property NumHorasCGAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property CaixaReligiosaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property SeguroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property

		Public Shared ReadOnly Property MesFeriasFicheiroCGAColumn() As TableSchema.TableColumn
			Get
				' Indexes 18 and 19 hold the two CGA MesFicheiro columns, and 24 and 25 hold their
				' IRS counterparts.
				Return Schema.Columns(18)
			End Get
		End Property

		Public Shared ReadOnly Property MesNatalFicheiroCGAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property

		Public Shared ReadOnly Property DiuturnidadesDescontaDuodecimosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property

		Public Shared ReadOnly Property TaxaEntidadeCGAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property

		Public Shared ReadOnly Property DuodecimosCGASobreVencBaseColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property

		Public Shared ReadOnly Property IsencaoIRSAbonoFalhasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property

		Public Shared ReadOnly Property MesFeriasFicheiroIRSColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property

		Public Shared ReadOnly Property MesNatalFicheiroIRSColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property

		Public Shared ReadOnly Property MesSubNatalPeloVencBaseColumn() As TableSchema.TableColumn
			Get
				' Index 26 is the last column before the audit group.
				Return Schema.Columns(26)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 27 begins the audit group, which fills indexes 27 to 32.
				Return Schema.Columns(27)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property

		''' <summary>
		''' Index 32 is the last of the 33 columns added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' The column names are Shared fields, so they are used as Columns.AnoCivil without ever
		''' creating a Columns value.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member, and this field
			''' meets that rule. The column names themselves are all Shared.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' These strings must stay equal to the ColumnName values in GetTableSchema, because
			''' every property reads and writes its column by this name. ID is in capitals here,
			''' unlike the Id property.
			''' </summary>
			Public Shared Id As String = "ID"
			''' <summary>
			''' These are writable Shared fields, not Const. Assigning a new string to one changes
			''' the name that every matching property and HasValue property looks up.
			''' </summary>
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared SubRefeicao As String = "SubRefeicao"
			Public Shared IndiceCemDocentes As String = "IndiceCemDocentes"
			Public Shared IndiceCemNDocentes As String = "IndiceCemNDocentes"
			Public Shared Coef1DDocente As String = "Coef1DDocente"
			Public Shared Coef2DDocente As String = "Coef2DDocente"
			Public Shared Coef1NDocente As String = "Coef1NDocente"
			Public Shared Coef2NDocente As String = "Coef2NDocente"
			Public Shared Coef1DNDocente As String = "Coef1DNDocente"
			Public Shared Coef2DNDocente As String = "Coef2DNDocente"
			Public Shared Coef1NNDocente As String = "Coef1NNDocente"
			Public Shared Coef2NNDocente As String = "Coef2NNDocente"
			Public Shared HorasDocente As String = "HorasDocente"
			Public Shared DescontoIRSDecimal As String = "DescontoIRSDecimal"
			Public Shared NumHorasCGA As String = "NumHorasCGA"
			Public Shared CaixaReligiosa As String = "CaixaReligiosa"
			Public Shared Seguro As String = "Seguro"
			Public Shared MesFeriasFicheiroCGA As String = "MesFeriasFicheiroCGA"
			Public Shared MesNatalFicheiroCGA As String = "MesNatalFicheiroCGA"
			Public Shared DiuturnidadesDescontaDuodecimos As String = "DiuturnidadesDescontaDuodecimos"
			Public Shared TaxaEntidadeCGA As String = "TaxaEntidadeCGA"
			Public Shared DuodecimosCGASobreVencBase As String = "DuodecimosCGASobreVencBase"
			Public Shared IsencaoIRSAbonoFalhas As String = "IsencaoIRSAbonoFalhas"
			Public Shared MesFeriasFicheiroIRS As String = "MesFeriasFicheiroIRS"
			Public Shared MesNatalFicheiroIRS As String = "MesNatalFicheiroIRS"
			Public Shared MesSubNatalPeloVencBase As String = "MesSubNatalPeloVencBase"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			''' <summary>
			''' DeletedBy is the 33rd name, one for each Add call in GetTableSchema.
			''' </summary>
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
#End Region
End Class
End Namespace
