Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the M_RenovacaoMatricula10ano table.
	''' </summary>
	<Serializable()>
	Public Class RenovacaoMatricula10ano
		Inherits ActiveRecord(Of RenovacaoMatricula10ano)

#Region " .ctors and Default Settings "

		''' <summary>
		''' Builds an empty row for inserting. The call order matters: the schema must exist before
		''' defaults are applied, and the row is marked new last so that Save issues an insert.
		''' </summary>
		Public Sub New()

			' Every constructor calls this first. The column values set or loaded next depend on
			' the table schema already being built and registered.
			SetSQLProps()
			' Applies the default values after the schema exists and before MarkNew. The key and
			' column-value constructors make the same first two calls, but they never reach
			' MarkNew.
			InitSetDefaults()
			' Marks the instance as a new row, so Save inserts it. The shared Update routine below
			' reverses this by setting IsNew to False.
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the other constructors, this one never calls SetDefaults. Whether any defaults
		''' are applied at all depends only on the flag.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			' Same first step as every other constructor, so ForceDefaults, when the flag asks for
			' it, runs against the schema GetTableSchema has already registered.
			SetSQLProps()
			' A True flag is the only route in this class to ForceDefaults. The parameterless
			' constructor and the two loading constructors go through SetDefaults instead, by way
			' of InitSetDefaults.
			If useDatabaseDefaults Then
				' Runs only when the caller asks for database defaults. With False, the row starts
				' with no defaults of either kind.
				ForceDefaults()
			End If
			' Runs for both flag values. A row built with True or with False is therefore saved as
			' an insert, just like one from the parameterless constructor.
			MarkNew()
		End Sub

		''' <summary>
		''' Wrapper kept separate so the constructors share one call site for the default values.
		''' </summary>
		Private Sub InitSetDefaults()
			' Reached from exactly three constructors: the parameterless one, the key one and the
			' column-value one. The Boolean constructor is the only one that never gets here, so a
			' change to this method does not affect rows built through it.
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key value, PK_RenovacaoMatricula10. Defaults are
		''' set before the load, so any column the load fills replaces its default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)

			' The schema has to be registered before LoadByKey runs, because the key it is given
			' is matched against the primary key column that GetTableSchema adds first,
			' PK_RenovacaoMatricula10.
			SetSQLProps()
			' No MarkNew call follows in this constructor. Whether the instance counts as new
			' after loading is decided by LoadByKey, not here, which differs from the
			' parameterless constructor.
			InitSetDefaults()
			' The key is passed through as Object. Its type is not checked here.
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by matching one column, such as Columns.Fk_Matricula and a value. The column
		''' name must be one of the strings in the Columns structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' Builds the schema before LoadByParam runs. columnName should be the database
			' spelling registered in GetTableSchema, for example "FK_Matricula" or "LE", and not
			' the property spelling "Fk_Matricula" or "Le".
			SetSQLProps()
			' Same order as the key constructor: defaults first, then the load, and no MarkNew
			' afterwards.
			InitSetDefaults()
			' If several rows match the column value, this class does not pick between them. That
			' choice is left to LoadByParam.
			LoadByParam(columnName, columnValue)
		End Sub


        ''' <summary>
        ''' Set the context into a Table.Column model. This mimics the database/tables/columns context
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' Safe to call repeatedly, because GetTableSchema builds the schema only once, guarded
            ' by IsSchemaInitialized.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"


		''' <summary>
		''' Retrieves the Schema for the table, creating it on the first call
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Lazy creation. Any shared member that reads Schema, such as CreateQuery or the
				' typed column properties, triggers the schema build on first use, even before any
				' instance exists.
				If BaseSchema Is Nothing Then
					' Same entry point the constructors use. Whichever runs first, a constructor
					' or a shared member such as CreateQuery or a typed column property, triggers
					' the one schema build that GetTableSchema performs.
					SetSQLProps()
				End If
				' Every instance and every typed column property reads this one shared
				' TableSchema.Table, so a change made to the object returned here is seen by all
				' of them.
				Return BaseSchema
			End Get

		End Property

        ''' <summary>
        ''' Describes the M_RenovacaoMatricula10ano table to SubSonic. It adds the 45 columns in a
        ''' fixed order, publishes the result as BaseSchema, and registers it with the
        ''' SubSonicProviderEnsinoBasico provider. The provider name must match a configured
        ''' SubSonic provider, or the DataService lookup for it fails.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The guard keeps the schema from being rebuilt and registered again on later calls.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_RenovacaoMatricula10ano", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The order of the Columns.Add calls below is part of the contract. The typed
                ' column properties at the end of the class fetch columns by position, for example
                ' Schema.Columns(0) for the primary key and Schema.Columns(44) for Sexo.
                ' Inserting, removing or reordering a block here shifts every later index.
                schema.Columns = New TableSchema.TableColumnCollection

                'This setting causes the ExecuteTypedList<T> function to map the Entity Classes to the declared schema
                schema.SchemaName = "dbo"
                'Columns

                Dim colvarPk_RenovacaoMatricula10 = New TableSchema.TableColumn(schema)
                ' The only primary key column, and the only column that cannot be null. LoadByKey
                ' and the Update routine identify the row through it.
                colvarPk_RenovacaoMatricula10.ColumnName = "PK_RenovacaoMatricula10"
                ' Int32 key. The Integer key property and the Integer first parameter of Update
                ' have the same width, so a key beyond 2147483647 cannot pass through either of
                ' them.
                colvarPk_RenovacaoMatricula10.DataType = DbType.Int32
                ' Every Int32, Boolean and DateTime column in this method has MaxLength 0. Only
                ' the 25 AnsiString columns carry a length, and those lengths are 255, 50, 20 or
                ' -1.
                colvarPk_RenovacaoMatricula10.MaxLength = 0
                ' The database generates this value. Insert therefore never assigns it, and Update
                ' has to be given the existing key.
                colvarPk_RenovacaoMatricula10.AutoIncrement = True
                ' Of the 45 columns, this is the only one marked not nullable. The other 44 all
                ' set IsNullable to True, which is why each non-text property below has to handle
                ' NULL.
                colvarPk_RenovacaoMatricula10.IsNullable = False
                colvarPk_RenovacaoMatricula10.IsPrimaryKey = True
                colvarPk_RenovacaoMatricula10.IsForeignKey = False
                ' IsReadOnly stays False even on the generated key. That lets the
                ' Pk_RenovacaoMatricula10 property setter assign it, and the Update routine relies
                ' on that assignment to choose its row.
                colvarPk_RenovacaoMatricula10.IsReadOnly = False
                schema.Columns.Add(colvarPk_RenovacaoMatricula10)

                ' Index 1 in schema.Columns, the position Fk_MatriculaColumn reads.
                Dim colvarFk_Matricula = New TableSchema.TableColumn(schema)
                ' Nullable in the table. The matching property reads NULL as 0, so only
                ' Fk_MatriculaHasValue can tell a missing link apart from a stored 0.
                colvarFk_Matricula.ColumnName = "FK_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = False
                colvarFk_Matricula.IsNullable = True
                colvarFk_Matricula.IsPrimaryKey = False
                ' IsForeignKey is False here despite the FK_ prefix, as it is for every one of the
                ' 45 columns in this method. The schema itself therefore records no link from this
                ' column to any other table.
                colvarFk_Matricula.IsForeignKey = False
                colvarFk_Matricula.IsReadOnly = False
                schema.Columns.Add(colvarFk_Matricula)

                ' Index 2, read by TransitaColumn. This is the first of six Boolean columns:
                ' Transita, EMR_Unused, MudarCurso, MudarEscola, TemIrmaosNasEscolasPretendidas
                ' and MoralNaEscolaPretendida. Each one has a Boolean property and a HasValue
                ' companion.
                Dim colvarTransita = New TableSchema.TableColumn(schema)
                colvarTransita.ColumnName = "Transita"
                colvarTransita.DataType = DbType.Boolean
                colvarTransita.MaxLength = 0
                colvarTransita.AutoIncrement = False
                colvarTransita.IsNullable = True
                colvarTransita.IsPrimaryKey = False
                colvarTransita.IsForeignKey = False
                colvarTransita.IsReadOnly = False
                schema.Columns.Add(colvarTransita)

                ' Index 3, read by Fk_EncarregadoEducacaoColumn. A nullable Int32 that its
                ' property surfaces as a plain Integer.
                Dim colvarFk_EncarregadoEducacao = New TableSchema.TableColumn(schema)
                colvarFk_EncarregadoEducacao.ColumnName = "FK_EncarregadoEducacao"
                colvarFk_EncarregadoEducacao.DataType = DbType.Int32
                colvarFk_EncarregadoEducacao.MaxLength = 0
                colvarFk_EncarregadoEducacao.AutoIncrement = False
                colvarFk_EncarregadoEducacao.IsNullable = True
                colvarFk_EncarregadoEducacao.IsPrimaryKey = False
                colvarFk_EncarregadoEducacao.IsForeignKey = False
                colvarFk_EncarregadoEducacao.IsReadOnly = False
                schema.Columns.Add(colvarFk_EncarregadoEducacao)

                ' Index 4. The first of the 25 text columns. None of them gets a HasValue
                ' property, because their properties are plain String and need no substitute value
                ' for NULL.
                Dim colvarNomeEE = New TableSchema.TableColumn(schema)
                colvarNomeEE.ColumnName = "NomeEE"
                ' AnsiString maps to non-Unicode text. Characters outside the database code page
                ' may not round-trip through this and the other AnsiString columns.
                colvarNomeEE.DataType = DbType.AnsiString
                ' Declared lengths (255 here, 50 for EMRDesc, 20 for LE and Disc1 to Disc3) are
                ' not enforced by the property setters in this class. Only the schema or the
                ' database can reject longer text.
                colvarNomeEE.MaxLength = 255
                colvarNomeEE.AutoIncrement = False
                colvarNomeEE.IsNullable = True
                colvarNomeEE.IsPrimaryKey = False
                colvarNomeEE.IsForeignKey = False
                colvarNomeEE.IsReadOnly = False
                schema.Columns.Add(colvarNomeEE)

                ' Index 5. Same 255-character AnsiString shape as NomeEE at index 4.
                Dim colvarMorada = New TableSchema.TableColumn(schema)
                colvarMorada.ColumnName = "Morada"
                colvarMorada.DataType = DbType.AnsiString
                colvarMorada.MaxLength = 255
                colvarMorada.AutoIncrement = False
                colvarMorada.IsNullable = True
                colvarMorada.IsPrimaryKey = False
                colvarMorada.IsForeignKey = False
                colvarMorada.IsReadOnly = False
                schema.Columns.Add(colvarMorada)

                ' Index 6, read by IDCodigoPostalColumn. A nullable Int32, like all ten Int32
                ' columns apart from the key.
                Dim colvarIDCodigoPostal = New TableSchema.TableColumn(schema)
                colvarIDCodigoPostal.ColumnName = "IDCodigoPostal"
                colvarIDCodigoPostal.DataType = DbType.Int32
                colvarIDCodigoPostal.MaxLength = 0
                colvarIDCodigoPostal.AutoIncrement = False
                colvarIDCodigoPostal.IsNullable = True
                colvarIDCodigoPostal.IsPrimaryKey = False
                colvarIDCodigoPostal.IsForeignKey = False
                colvarIDCodigoPostal.IsReadOnly = False
                schema.Columns.Add(colvarIDCodigoPostal)

                ' Index 7. Held as AnsiString 255 rather than as a number, so leading zeros,
                ' spaces and separators are stored as given.
                Dim colvarTelefone = New TableSchema.TableColumn(schema)
                colvarTelefone.ColumnName = "Telefone"
                colvarTelefone.DataType = DbType.AnsiString
                colvarTelefone.MaxLength = 255
                colvarTelefone.AutoIncrement = False
                colvarTelefone.IsNullable = True
                colvarTelefone.IsPrimaryKey = False
                colvarTelefone.IsForeignKey = False
                colvarTelefone.IsReadOnly = False
                schema.Columns.Add(colvarTelefone)

                ' Index 8, a nullable Boolean. The property and the Columns field are spelled
                ' Emr_Unused, and the column is spelled EMR_Unused.
                Dim colvarEmr_Unused = New TableSchema.TableColumn(schema)
                colvarEmr_Unused.ColumnName = "EMR_Unused"
                colvarEmr_Unused.DataType = DbType.Boolean
                colvarEmr_Unused.MaxLength = 0
                colvarEmr_Unused.AutoIncrement = False
                colvarEmr_Unused.IsNullable = True
                colvarEmr_Unused.IsPrimaryKey = False
                colvarEmr_Unused.IsForeignKey = False
                colvarEmr_Unused.IsReadOnly = False
                schema.Columns.Add(colvarEmr_Unused)

                ' Index 9, read by EMRDescColumn. At 50 characters, this is one of the shorter
                ' text columns.
                Dim colvarEMRDesc = New TableSchema.TableColumn(schema)
                colvarEMRDesc.ColumnName = "EMRDesc"
                colvarEMRDesc.DataType = DbType.AnsiString
                ' Shorter than most text columns: 50 characters.
                colvarEMRDesc.MaxLength = 50
                colvarEMRDesc.AutoIncrement = False
                colvarEMRDesc.IsNullable = True
                colvarEMRDesc.IsPrimaryKey = False
                colvarEMRDesc.IsForeignKey = False
                colvarEMRDesc.IsReadOnly = False
                schema.Columns.Add(colvarEMRDesc)

                ' Index 10, read by MudarCursoColumn. A nullable Boolean.
                Dim colvarMudarCurso = New TableSchema.TableColumn(schema)
                colvarMudarCurso.ColumnName = "MudarCurso"
                colvarMudarCurso.DataType = DbType.Boolean
                colvarMudarCurso.MaxLength = 0
                colvarMudarCurso.AutoIncrement = False
                colvarMudarCurso.IsNullable = True
                colvarMudarCurso.IsPrimaryKey = False
                colvarMudarCurso.IsForeignKey = False
                colvarMudarCurso.IsReadOnly = False
                schema.Columns.Add(colvarMudarCurso)

                ' Index 11. The column is ID_Curso, while the property and the Columns field are
                ' both Id_Curso.
                Dim colvarId_Curso = New TableSchema.TableColumn(schema)
                colvarId_Curso.ColumnName = "ID_Curso"
                colvarId_Curso.DataType = DbType.Int32
                colvarId_Curso.MaxLength = 0
                colvarId_Curso.AutoIncrement = False
                colvarId_Curso.IsNullable = True
                colvarId_Curso.IsPrimaryKey = False
                colvarId_Curso.IsForeignKey = False
                colvarId_Curso.IsReadOnly = False
                schema.Columns.Add(colvarId_Curso)

                ' Index 12, read by LeColumn. The property is spelled Le and the column is spelled
                ' LE.
                Dim colvarLe = New TableSchema.TableColumn(schema)
                colvarLe.ColumnName = "LE"
                colvarLe.DataType = DbType.AnsiString
                ' LE and the three Disc columns hold at most 20 characters each.
                colvarLe.MaxLength = 20
                colvarLe.AutoIncrement = False
                colvarLe.IsNullable = True
                colvarLe.IsPrimaryKey = False
                colvarLe.IsForeignKey = False
                colvarLe.IsReadOnly = False
                schema.Columns.Add(colvarLe)

                ' Indexes 13, 14 and 15 hold Disc1, Disc2 and Disc3 in that order. All three share
                ' the AnsiString 20 declaration.
                Dim colvarDisc1 = New TableSchema.TableColumn(schema)
                colvarDisc1.ColumnName = "Disc1"
                colvarDisc1.DataType = DbType.AnsiString
                colvarDisc1.MaxLength = 20
                colvarDisc1.AutoIncrement = False
                colvarDisc1.IsNullable = True
                colvarDisc1.IsPrimaryKey = False
                colvarDisc1.IsForeignKey = False
                colvarDisc1.IsReadOnly = False
                schema.Columns.Add(colvarDisc1)

                ' Index 14, read by Disc2Column.
                Dim colvarDisc2 = New TableSchema.TableColumn(schema)
                colvarDisc2.ColumnName = "Disc2"
                colvarDisc2.DataType = DbType.AnsiString
                colvarDisc2.MaxLength = 20
                colvarDisc2.AutoIncrement = False
                colvarDisc2.IsNullable = True
                colvarDisc2.IsPrimaryKey = False
                colvarDisc2.IsForeignKey = False
                colvarDisc2.IsReadOnly = False
                schema.Columns.Add(colvarDisc2)

                ' Index 15, read by Disc3Column. This is the last of the 20-character columns.
                Dim colvarDisc3 = New TableSchema.TableColumn(schema)
                colvarDisc3.ColumnName = "Disc3"
                colvarDisc3.DataType = DbType.AnsiString
                colvarDisc3.MaxLength = 20
                colvarDisc3.AutoIncrement = False
                colvarDisc3.IsNullable = True
                colvarDisc3.IsPrimaryKey = False
                colvarDisc3.IsForeignKey = False
                colvarDisc3.IsReadOnly = False
                schema.Columns.Add(colvarDisc3)

                ' Index 16. A Boolean, whereas the similarly named MudarEscola1 to MudarEscola4 at
                ' indexes 17 to 20 and MudarEscola5 at index 37 are all 255-character text
                ' columns.
                Dim colvarMudarEscola = New TableSchema.TableColumn(schema)
                colvarMudarEscola.ColumnName = "MudarEscola"
                colvarMudarEscola.DataType = DbType.Boolean
                colvarMudarEscola.MaxLength = 0
                colvarMudarEscola.AutoIncrement = False
                colvarMudarEscola.IsNullable = True
                colvarMudarEscola.IsPrimaryKey = False
                colvarMudarEscola.IsForeignKey = False
                colvarMudarEscola.IsReadOnly = False
                schema.Columns.Add(colvarMudarEscola)

                ' Index 17. MudarEscola1 to MudarEscola4 sit next to each other at 17 to 20.
                ' MudarEscola5 is much further down the list, at index 37.
                Dim colvarMudarEscola1 = New TableSchema.TableColumn(schema)
                colvarMudarEscola1.ColumnName = "MudarEscola1"
                colvarMudarEscola1.DataType = DbType.AnsiString
                colvarMudarEscola1.MaxLength = 255
                colvarMudarEscola1.AutoIncrement = False
                colvarMudarEscola1.IsNullable = True
                colvarMudarEscola1.IsPrimaryKey = False
                colvarMudarEscola1.IsForeignKey = False
                colvarMudarEscola1.IsReadOnly = False
                schema.Columns.Add(colvarMudarEscola1)

                ' Index 18, read by MudarEscola2Column.
                Dim colvarMudarEscola2 = New TableSchema.TableColumn(schema)
                colvarMudarEscola2.ColumnName = "MudarEscola2"
                colvarMudarEscola2.DataType = DbType.AnsiString
                colvarMudarEscola2.MaxLength = 255
                colvarMudarEscola2.AutoIncrement = False
                colvarMudarEscola2.IsNullable = True
                colvarMudarEscola2.IsPrimaryKey = False
                colvarMudarEscola2.IsForeignKey = False
                colvarMudarEscola2.IsReadOnly = False
                schema.Columns.Add(colvarMudarEscola2)

                ' Index 19, read by MudarEscola3Column.
                Dim colvarMudarEscola3 = New TableSchema.TableColumn(schema)
                colvarMudarEscola3.ColumnName = "MudarEscola3"
                colvarMudarEscola3.DataType = DbType.AnsiString
                colvarMudarEscola3.MaxLength = 255
                colvarMudarEscola3.AutoIncrement = False
                colvarMudarEscola3.IsNullable = True
                colvarMudarEscola3.IsPrimaryKey = False
                colvarMudarEscola3.IsForeignKey = False
                colvarMudarEscola3.IsReadOnly = False
                schema.Columns.Add(colvarMudarEscola3)

                ' Index 20, read by MudarEscola4Column.
                Dim colvarMudarEscola4 = New TableSchema.TableColumn(schema)
                colvarMudarEscola4.ColumnName = "MudarEscola4"
                colvarMudarEscola4.DataType = DbType.AnsiString
                colvarMudarEscola4.MaxLength = 255
                colvarMudarEscola4.AutoIncrement = False
                colvarMudarEscola4.IsNullable = True
                colvarMudarEscola4.IsPrimaryKey = False
                colvarMudarEscola4.IsForeignKey = False
                colvarMudarEscola4.IsReadOnly = False
                schema.Columns.Add(colvarMudarEscola4)

                ' Index 21, read by IDEscolaColumn. A nullable Int32.
                Dim colvarIDEscola = New TableSchema.TableColumn(schema)
                colvarIDEscola.ColumnName = "IDEscola"
                colvarIDEscola.DataType = DbType.Int32
                colvarIDEscola.MaxLength = 0
                colvarIDEscola.AutoIncrement = False
                colvarIDEscola.IsNullable = True
                colvarIDEscola.IsPrimaryKey = False
                colvarIDEscola.IsForeignKey = False
                colvarIDEscola.IsReadOnly = False
                schema.Columns.Add(colvarIDEscola)

                ' Index 22. Stored as a plain Int32. Nothing in this class limits the range of
                ' values.
                Dim colvarAnoLectivo = New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                ' Index 23, read by AnoTurmaColumn.
                Dim colvarAnoTurma = New TableSchema.TableColumn(schema)
                colvarAnoTurma.ColumnName = "AnoTurma"
                colvarAnoTurma.DataType = DbType.Int32
                colvarAnoTurma.MaxLength = 0
                colvarAnoTurma.AutoIncrement = False
                colvarAnoTurma.IsNullable = True
                colvarAnoTurma.IsPrimaryKey = False
                colvarAnoTurma.IsForeignKey = False
                colvarAnoTurma.IsReadOnly = False
                schema.Columns.Add(colvarAnoTurma)

                ' Index 24. Another plain Int32. This class gives none of its values any
                ' particular meaning.
                Dim colvarTipoEE = New TableSchema.TableColumn(schema)
                colvarTipoEE.ColumnName = "TipoEE"
                colvarTipoEE.DataType = DbType.Int32
                colvarTipoEE.MaxLength = 0
                colvarTipoEE.AutoIncrement = False
                colvarTipoEE.IsNullable = True
                colvarTipoEE.IsPrimaryKey = False
                colvarTipoEE.IsForeignKey = False
                colvarTipoEE.IsReadOnly = False
                schema.Columns.Add(colvarTipoEE)

                ' Index 25. The first of three DateTime columns; the others are ModifiedOn at
                ' index 27 and DataNascimento at index 43. All three properties read NULL as
                ' 1900-01-01.
                Dim colvarCreatedOn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                ' Index 26. CreatedBy and ModifiedBy are both AnsiString 255, and both are filled
                ' from the Insert and Update parameters.
                Dim colvarCreatedBy = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                ' Index 27, the second DateTime column.
                Dim colvarModifiedOn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                ' Index 28, read by ModifiedByColumn.
                Dim colvarModifiedBy = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Index 29, a nullable Boolean read through TemIrmaosNasEscolasPretendidas.
                Dim colvarTemIrmaosNasEscolasPretendidas = New TableSchema.TableColumn(schema)
                colvarTemIrmaosNasEscolasPretendidas.ColumnName = "TemIrmaosNasEscolasPretendidas"
                colvarTemIrmaosNasEscolasPretendidas.DataType = DbType.Boolean
                colvarTemIrmaosNasEscolasPretendidas.MaxLength = 0
                colvarTemIrmaosNasEscolasPretendidas.AutoIncrement = False
                colvarTemIrmaosNasEscolasPretendidas.IsNullable = True
                colvarTemIrmaosNasEscolasPretendidas.IsPrimaryKey = False
                colvarTemIrmaosNasEscolasPretendidas.IsForeignKey = False
                colvarTemIrmaosNasEscolasPretendidas.IsReadOnly = False
                schema.Columns.Add(colvarTemIrmaosNasEscolasPretendidas)

                ' Index 30, read by NomeEscolaIrmaoFrequentaColumn.
                Dim colvarNomeEscolaIrmaoFrequenta = New TableSchema.TableColumn(schema)
                colvarNomeEscolaIrmaoFrequenta.ColumnName = "NomeEscolaIrmaoFrequenta"
                colvarNomeEscolaIrmaoFrequenta.DataType = DbType.AnsiString
                colvarNomeEscolaIrmaoFrequenta.MaxLength = 255
                colvarNomeEscolaIrmaoFrequenta.AutoIncrement = False
                colvarNomeEscolaIrmaoFrequenta.IsNullable = True
                colvarNomeEscolaIrmaoFrequenta.IsPrimaryKey = False
                colvarNomeEscolaIrmaoFrequenta.IsForeignKey = False
                colvarNomeEscolaIrmaoFrequenta.IsReadOnly = False
                schema.Columns.Add(colvarNomeEscolaIrmaoFrequenta)

                ' Index 31, read by NomeIrmaoColumn.
                Dim colvarNomeIrmao = New TableSchema.TableColumn(schema)
                colvarNomeIrmao.ColumnName = "NomeIrmao"
                colvarNomeIrmao.DataType = DbType.AnsiString
                colvarNomeIrmao.MaxLength = 255
                colvarNomeIrmao.AutoIncrement = False
                colvarNomeIrmao.IsNullable = True
                colvarNomeIrmao.IsPrimaryKey = False
                colvarNomeIrmao.IsForeignKey = False
                colvarNomeIrmao.IsReadOnly = False
                schema.Columns.Add(colvarNomeIrmao)

                ' Index 32. Held as text, not as Int32, so its property is a String and no numeric
                ' check is made anywhere in this class.
                Dim colvarAnoEscolaridadeIrmao = New TableSchema.TableColumn(schema)
                colvarAnoEscolaridadeIrmao.ColumnName = "AnoEscolaridadeIrmao"
                colvarAnoEscolaridadeIrmao.DataType = DbType.AnsiString
                colvarAnoEscolaridadeIrmao.MaxLength = 255
                colvarAnoEscolaridadeIrmao.AutoIncrement = False
                colvarAnoEscolaridadeIrmao.IsNullable = True
                colvarAnoEscolaridadeIrmao.IsPrimaryKey = False
                colvarAnoEscolaridadeIrmao.IsForeignKey = False
                colvarAnoEscolaridadeIrmao.IsReadOnly = False
                schema.Columns.Add(colvarAnoEscolaridadeIrmao)

                ' Index 33. Also text, like AnoEscolaridadeIrmao. Any conversion to a number is
                ' left to the caller.
                Dim colvarIdadeIrmao = New TableSchema.TableColumn(schema)
                colvarIdadeIrmao.ColumnName = "IdadeIrmao"
                colvarIdadeIrmao.DataType = DbType.AnsiString
                colvarIdadeIrmao.MaxLength = 255
                colvarIdadeIrmao.AutoIncrement = False
                colvarIdadeIrmao.IsNullable = True
                colvarIdadeIrmao.IsPrimaryKey = False
                colvarIdadeIrmao.IsForeignKey = False
                colvarIdadeIrmao.IsReadOnly = False
                schema.Columns.Add(colvarIdadeIrmao)

                ' Index 34, read by CursoPretendidoColumn. Text of up to 255 characters, separate
                ' from the Int32 ID_Curso at index 11.
                Dim colvarCursoPretendido = New TableSchema.TableColumn(schema)
                colvarCursoPretendido.ColumnName = "CursoPretendido"
                colvarCursoPretendido.DataType = DbType.AnsiString
                colvarCursoPretendido.MaxLength = 255
                colvarCursoPretendido.AutoIncrement = False
                colvarCursoPretendido.IsNullable = True
                colvarCursoPretendido.IsPrimaryKey = False
                colvarCursoPretendido.IsForeignKey = False
                colvarCursoPretendido.IsReadOnly = False
                schema.Columns.Add(colvarCursoPretendido)

                ' Index 35, the last Boolean column in the list.
                Dim colvarMoralNaEscolaPretendida = New TableSchema.TableColumn(schema)
                colvarMoralNaEscolaPretendida.ColumnName = "MoralNaEscolaPretendida"
                colvarMoralNaEscolaPretendida.DataType = DbType.Boolean
                colvarMoralNaEscolaPretendida.MaxLength = 0
                colvarMoralNaEscolaPretendida.AutoIncrement = False
                colvarMoralNaEscolaPretendida.IsNullable = True
                colvarMoralNaEscolaPretendida.IsPrimaryKey = False
                colvarMoralNaEscolaPretendida.IsForeignKey = False
                colvarMoralNaEscolaPretendida.IsReadOnly = False
                schema.Columns.Add(colvarMoralNaEscolaPretendida)

                ' Index 36, read by NomeMoralNaEscolaPretendidaColumn.
                Dim colvarNomeMoralNaEscolaPretendida = New TableSchema.TableColumn(schema)
                colvarNomeMoralNaEscolaPretendida.ColumnName = "NomeMoralNaEscolaPretendida"
                colvarNomeMoralNaEscolaPretendida.DataType = DbType.AnsiString
                colvarNomeMoralNaEscolaPretendida.MaxLength = 255
                colvarNomeMoralNaEscolaPretendida.AutoIncrement = False
                colvarNomeMoralNaEscolaPretendida.IsNullable = True
                colvarNomeMoralNaEscolaPretendida.IsPrimaryKey = False
                colvarNomeMoralNaEscolaPretendida.IsForeignKey = False
                colvarNomeMoralNaEscolaPretendida.IsReadOnly = False
                schema.Columns.Add(colvarNomeMoralNaEscolaPretendida)

                ' Index 37. Placed apart from MudarEscola1 to MudarEscola4 at indexes 17 to 20,
                ' which is why MudarEscola5Column reads 37 and not 21.
                Dim colvarMudarEscola5 = New TableSchema.TableColumn(schema)
                colvarMudarEscola5.ColumnName = "MudarEscola5"
                colvarMudarEscola5.DataType = DbType.AnsiString
                colvarMudarEscola5.MaxLength = 255
                colvarMudarEscola5.AutoIncrement = False
                colvarMudarEscola5.IsNullable = True
                colvarMudarEscola5.IsPrimaryKey = False
                colvarMudarEscola5.IsForeignKey = False
                colvarMudarEscola5.IsReadOnly = False
                schema.Columns.Add(colvarMudarEscola5)

                ' Index 38, read by ObservacoesColumn.
                Dim colvarObservacoes = New TableSchema.TableColumn(schema)
                colvarObservacoes.ColumnName = "Observacoes"
                colvarObservacoes.DataType = DbType.AnsiString
                ' A MaxLength of -1 marks the unbounded text column. Observacoes is the only
                ' column declared this way.
                colvarObservacoes.MaxLength = -1
                colvarObservacoes.AutoIncrement = False
                colvarObservacoes.IsNullable = True
                colvarObservacoes.IsPrimaryKey = False
                colvarObservacoes.IsForeignKey = False
                colvarObservacoes.IsReadOnly = False
                schema.Columns.Add(colvarObservacoes)

                ' Index 39, read by EMRStatusColumn.
                Dim colvarEMRStatus = New TableSchema.TableColumn(schema)
                colvarEMRStatus.ColumnName = "EMRStatus"
                ' Stored as a plain integer. This class attaches no meaning to particular status
                ' values.
                colvarEMRStatus.DataType = DbType.Int32
                colvarEMRStatus.MaxLength = 0
                colvarEMRStatus.AutoIncrement = False
                colvarEMRStatus.IsNullable = True
                colvarEMRStatus.IsPrimaryKey = False
                colvarEMRStatus.IsForeignKey = False
                colvarEMRStatus.IsReadOnly = False
                schema.Columns.Add(colvarEMRStatus)

                ' Index 40. Same 255-character text shape as Telefone at index 7.
                Dim colvarTelemovel = New TableSchema.TableColumn(schema)
                colvarTelemovel.ColumnName = "Telemovel"
                colvarTelemovel.DataType = DbType.AnsiString
                colvarTelemovel.MaxLength = 255
                colvarTelemovel.AutoIncrement = False
                colvarTelemovel.IsNullable = True
                colvarTelemovel.IsPrimaryKey = False
                colvarTelemovel.IsForeignKey = False
                colvarTelemovel.IsReadOnly = False
                schema.Columns.Add(colvarTelemovel)

                ' Index 41, a nullable Int32 read through IdTipoIdentificacao.
                Dim colvarIdTipoIdentificacao = New TableSchema.TableColumn(schema)
                colvarIdTipoIdentificacao.ColumnName = "IdTipoIdentificacao"
                colvarIdTipoIdentificacao.DataType = DbType.Int32
                colvarIdTipoIdentificacao.MaxLength = 0
                colvarIdTipoIdentificacao.AutoIncrement = False
                colvarIdTipoIdentificacao.IsNullable = True
                colvarIdTipoIdentificacao.IsPrimaryKey = False
                colvarIdTipoIdentificacao.IsForeignKey = False
                colvarIdTipoIdentificacao.IsReadOnly = False
                schema.Columns.Add(colvarIdTipoIdentificacao)

                ' Index 42. Identification numbers are stored as text, so leading zeros and
                ' letters are kept exactly as given.
                Dim colvarNumIdentificacao = New TableSchema.TableColumn(schema)
                colvarNumIdentificacao.ColumnName = "NumIdentificacao"
                colvarNumIdentificacao.DataType = DbType.AnsiString
                colvarNumIdentificacao.MaxLength = 255
                colvarNumIdentificacao.AutoIncrement = False
                colvarNumIdentificacao.IsNullable = True
                colvarNumIdentificacao.IsPrimaryKey = False
                colvarNumIdentificacao.IsForeignKey = False
                colvarNumIdentificacao.IsReadOnly = False
                schema.Columns.Add(colvarNumIdentificacao)

                ' Index 43, the third and last DateTime column.
                Dim colvarDataNascimento = New TableSchema.TableColumn(schema)
                colvarDataNascimento.ColumnName = "DataNascimento"
                colvarDataNascimento.DataType = DbType.DateTime
                colvarDataNascimento.MaxLength = 0
                colvarDataNascimento.AutoIncrement = False
                colvarDataNascimento.IsNullable = True
                colvarDataNascimento.IsPrimaryKey = False
                colvarDataNascimento.IsForeignKey = False
                colvarDataNascimento.IsReadOnly = False
                schema.Columns.Add(colvarDataNascimento)

                ' Index 44. This is the last column added, so SexoColumn reads the highest index
                ' any typed column property uses.
                Dim colvarSexo = New TableSchema.TableColumn(schema)
                colvarSexo.ColumnName = "Sexo"
                colvarSexo.DataType = DbType.AnsiString
                colvarSexo.MaxLength = 255
                colvarSexo.AutoIncrement = False
                colvarSexo.IsNullable = True
                colvarSexo.IsPrimaryKey = False
                colvarSexo.IsForeignKey = False
                colvarSexo.IsReadOnly = False
                schema.Columns.Add(colvarSexo)

                ' BaseSchema is assigned before the provider registration. From this point on, the
                ' Schema property stops rebuilding.
                BaseSchema = schema
                ' Make columns available from DB
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_RenovacaoMatricula10ano", schema)
            End If
        End Sub

#End Region

#Region "Querying"

	    ''' <summary>
		''' Creates a new <see cref="Query" /> object for this table.
	    ''' </summary>
	    Public Shared Function CreateQuery() As Query
		' Reading Schema here builds the table schema first if nothing else has done so yet.
		Return New Query(Schema)
	    End Function

#End Region

#Region "Columns Struct"
	    ''' <summary>
	    ''' Column names as they appear in the database. Use these strings with LoadByParam,
	    ''' GetColumnValue and SetColumnValue rather than the property names, which differ in
	    ''' places. For example, the property Fk_Matricula uses the column "FK_Matricula", and Le
	    ''' uses "LE".
	    ''' </summary>
	    Public Structure Columns

		''' <summary>
		''' A Visual Basic Structure must declare at least one instance member, and the shared
		''' fields below do not count. This field exists only to satisfy that rule.
		''' </summary>
		Dim x As Integer

	    ''' <summary>
	    ''' These are Shared fields, not constants, so any code can reassign them. Every property
	    ''' getter and setter reads them at call time.
	    ''' </summary>
	    Public Shared Pk_RenovacaoMatricula10 As String = "PK_RenovacaoMatricula10"
	    ''' <summary>
	    ''' The string is "FK_Matricula" with a capital K, while the field is named Fk_Matricula.
	    ''' Code that builds column names from property names would therefore produce the wrong
	    ''' casing.
	    ''' </summary>
	    Public Shared Fk_Matricula As String = "FK_Matricula"
	    Public Shared Transita As String = "Transita"
	    ''' <summary>
	    ''' Same capitalisation difference: the field is Fk_EncarregadoEducacao and the column is
	    ''' "FK_EncarregadoEducacao".
	    ''' </summary>
	    Public Shared Fk_EncarregadoEducacao As String = "FK_EncarregadoEducacao"
	    Public Shared NomeEE As String = "NomeEE"
	    Public Shared Morada As String = "Morada"
	    Public Shared IDCodigoPostal As String = "IDCodigoPostal"
	    Public Shared Telefone As String = "Telefone"
	    ''' <summary>
	    ''' The field is Emr_Unused and the column is "EMR_Unused".
	    ''' </summary>
	    Public Shared Emr_Unused As String = "EMR_Unused"
	    Public Shared EMRDesc As String = "EMRDesc"
	    Public Shared MudarCurso As String = "MudarCurso"
	    ''' <summary>
	    ''' The field is Id_Curso and the column is "ID_Curso".
	    ''' </summary>
	    Public Shared Id_Curso As String = "ID_Curso"
	    ''' <summary>
	    ''' The property is named Le, but the database column is "LE".
	    ''' </summary>
	    Public Shared Le As String = "LE"
	    ''' <summary>
	    ''' From here to MudarEscola4, each field name matches its column string exactly.
	    ''' </summary>
	    Public Shared Disc1 As String = "Disc1"
	    Public Shared Disc2 As String = "Disc2"
	    Public Shared Disc3 As String = "Disc3"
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
	    ''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are spelled the same way in the field
	    ''' and in the column.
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
	    Public Shared MudarEscola5 As String = "MudarEscola5"
	    Public Shared Observacoes As String = "Observacoes"
	    Public Shared EMRStatus As String = "EMRStatus"
	    Public Shared Telemovel As String = "Telemovel"
	    Public Shared IdTipoIdentificacao As String = "IdTipoIdentificacao"
	    Public Shared NumIdentificacao As String = "NumIdentificacao"
	    Public Shared DataNascimento As String = "DataNascimento"
	    ''' <summary>
	    ''' Sexo is the last of 45 names, one for each column added in GetTableSchema and in the
	    ''' same order.
	    ''' </summary>
	    Public Shared Sexo As String = "Sexo"

	End Structure

#End Region

#Region "Properties"

		''' <summary>
		''' XML serialization writes each value as an attribute, named after the property rather
		''' than the database column. Renaming a property changes the XML shape that existing
		''' readers expect.
		''' </summary>
		<XmlAttribute("Pk_RenovacaoMatricula10")>
		Public Property Pk_RenovacaoMatricula10 As Integer
			Get
				' The key is read as a non-nullable Integer, unlike every other integer column
				' here, which goes through Integer?.
				Return GetColumnValue(Of Integer)(Columns.Pk_RenovacaoMatricula10)
			End Get
			Set(ByVal value As Integer)
				' Assigning the key decides which row an update targets. A new row gets its key
				' from the database, so the Insert routine never sets this property.
				SetColumnValue(Columns.Pk_RenovacaoMatricula10, value)
			End Set
		End Property

		''' <summary>
		''' The XML attribute is "Fk_Matricula" with a lower-case k, while the column is
		''' "FK_Matricula". The XML name and the column name are set in separate places and do not
		''' have to agree.
		''' </summary>
		<XmlAttribute("Fk_Matricula")>
		Public Property Fk_Matricula As Integer
			Get
				' A database NULL reads as 0. Callers who need to know whether a value was ever
				' stored should use Fk_MatriculaHasValue.
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
				' Example: a stored 57 returns 57, while a NULL and a stored 0 both return 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Because the parameter is Integer, this setter always stores a number and can
				' never restore NULL. Only setting Fk_MatriculaHasValue to False does that.
				SetColumnValue(Columns.Fk_Matricula, value)
			End Set
		End Property

		''' <summary>
		''' Excluded from XML. A serialized row therefore loses the difference between NULL and 0: a
		''' NULL Fk_Matricula is written out as 0, and reading the XML back sets the column to 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_MatriculaHasValue As Boolean
			Get
				' True whenever the column holds a number, 0 included. False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula).HasValue
			End Get
			Set
			' The current value is read first, so that setting True can keep an existing value
			' rather than overwrite it.
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
            ' False clears the column to NULL, whatever value it held.
            If Not value Then
				' Passing Nothing clears the column. This is the route the class offers for
				' putting NULL back into FK_Matricula after a number was set.
				SetColumnValue(Columns.Fk_Matricula, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' True only fills in 0 when the column is NULL. For example, 57 stays 57,
						' while NULL becomes 0. Setting True never restores a value that an
						' earlier False cleared.
						SetColumnValue(Columns.Fk_Matricula, 0)
			End If
			End Set
		End Property


		''' <summary>
		''' Serialized as "Transita". A NULL is written out as False, because TransitaHasValue is
		''' excluded from XML.
		''' </summary>
		<XmlAttribute("Transita")>
		Public Property Transita As Boolean
			Get
				' Read as Boolean? so that a NULL can be replaced by False below instead of
				' reaching the caller.
				Dim result = GetColumnValue(Of Boolean?)(Columns.Transita)
				' A NULL Transita reads as False, the same as a stored False. TransitaHasValue
				' distinguishes the two.
				Return If(result.HasValue, result.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Stores True or False and never NULL. Only TransitaHasValue can clear the column.
				SetColumnValue(Columns.Transita, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TransitaHasValue As Boolean
			Get
				' Also True for a stored False, not just for a stored True.
				Return GetColumnValue(Of Boolean?)(Columns.Transita).HasValue
			End Get
			Set
			' Read first so that the True branch below can tell an existing value apart from NULL.
			Dim nullableVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.Transita)
            If Not value Then
				' Clears Transita to NULL even when it held True.
				SetColumnValue(Columns.Transita, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' For Boolean columns, switching HasValue on stores False rather than
						' leaving the column NULL.
						SetColumnValue(Columns.Transita, False)
			End If
			End Set
		End Property


		''' <summary>
		''' The XML attribute is Fk_EncarregadoEducacao and the column is FK_EncarregadoEducacao.
		''' </summary>
		<XmlAttribute("Fk_EncarregadoEducacao")>
		Public Property Fk_EncarregadoEducacao As Integer
			Get
				' Example: a stored 12 returns 12, while a NULL and a stored 0 both return 0.
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao)
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number. Setting Fk_EncarregadoEducacaoHasValue to False is how
				' the column goes back to NULL.
				SetColumnValue(Columns.Fk_EncarregadoEducacao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_EncarregadoEducacaoHasValue As Boolean
			Get
				' False only when the column is NULL.
				Return GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao)
            ' By the time the ElseIf below is tested, value is already known to be True, so the
            ' test comes down to whether the column is NULL.
            If Not value Then
				SetColumnValue(Columns.Fk_EncarregadoEducacao, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Example: a stored 8 stays 8, and a NULL becomes 0.
						SetColumnValue(Columns.Fk_EncarregadoEducacao, 0)
			End If
			End Set
		End Property


		<XmlAttribute("NomeEE")>
		Public Property NomeEE As String
			Get
				' Text properties have no HasValue companion and no substitute value. Whatever
				' GetColumnValue gives for the column is returned unchanged.
				Return GetColumnValue(Of String)(Columns.NomeEE)
			End Get
			Set(ByVal value As String)
				' No trimming and no length check happen here. A name longer than the 255
				' characters declared in the schema reaches Save unchanged.
				SetColumnValue(Columns.NomeEE, value)
			End Set
		End Property


		''' <summary>
		''' Serialized as "Morada", the same spelling as the column.
		''' </summary>
		<XmlAttribute("Morada")>
		Public Property Morada As String
			Get
				' Returned unchanged, with no substitute value.
				Return GetColumnValue(Of String)(Columns.Morada)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Morada, value)
			End Set
		End Property


		''' <summary>
		''' A nullable Int32 surfaced as Integer. Use IDCodigoPostalHasValue to find out whether a
		''' number is actually stored.
		''' </summary>
		<XmlAttribute("IDCodigoPostal")>
		Public Property IDCodigoPostal As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.IDCodigoPostal)
				' Example: a NULL and a stored 0 both return 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores the number given, 0 included.
				SetColumnValue(Columns.IDCodigoPostal, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IDCodigoPostalHasValue As Boolean
			Get
				' False only for NULL. A stored 0 gives True.
				Return GetColumnValue(Of Integer?)(Columns.IDCodigoPostal).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.IDCodigoPostal)
            ' False clears the column, whatever number it held.
            If Not value Then
				SetColumnValue(Columns.IDCodigoPostal, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Reached only for a NULL column, which then gets 0.
						SetColumnValue(Columns.IDCodigoPostal, 0)
			End If
			End Set
		End Property


		<XmlAttribute("Telefone")>
		Public Property Telefone As String
			Get
				' Returned unchanged. Telefone and Telemovel are separate columns.
				Return GetColumnValue(Of String)(Columns.Telefone)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.Telefone, value)
			End Set
		End Property


		''' <summary>
		''' The XML attribute is Emr_Unused and the column is EMR_Unused.
		''' </summary>
		<XmlAttribute("Emr_Unused")>
		Public Property Emr_Unused As Boolean
			Get
				Dim result = GetColumnValue(Of Boolean?)(Columns.Emr_Unused)
				' A NULL and a stored False both read as False.
				Return If(result.HasValue, result.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Always stores True or False.
				SetColumnValue(Columns.Emr_Unused, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Emr_UnusedHasValue As Boolean
			Get
				' True for either stored Boolean.
				Return GetColumnValue(Of Boolean?)(Columns.Emr_Unused).HasValue
			End Get
			Set
			Dim nullableVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.Emr_Unused)
            If Not value Then
				' Clears the column to NULL.
				SetColumnValue(Columns.Emr_Unused, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' For a NULL column, True stores False. The Emr_Unused getter therefore
						' still returns False, while Emr_UnusedHasValue changes from False to
						' True.
						SetColumnValue(Columns.Emr_Unused, False)
			End If
			End Set
		End Property


		<XmlAttribute("EMRDesc")>
		Public Property EMRDesc As String
			Get
				' Text of up to the 50 characters declared in the schema, returned unchanged.
				Return GetColumnValue(Of String)(Columns.EMRDesc)
			End Get
			Set(ByVal value As String)
				' No length check here against the 50 declared characters.
				SetColumnValue(Columns.EMRDesc, value)
			End Set
		End Property


		''' <summary>
		''' Serialized as "MudarCurso", the same spelling as the column.
		''' </summary>
		<XmlAttribute("MudarCurso")>
		Public Property MudarCurso As Boolean
			Get
				Dim result = GetColumnValue(Of Boolean?)(Columns.MudarCurso)
				' A NULL reads as False.
				Return If(result.HasValue, result.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Always stores True or False.
				SetColumnValue(Columns.MudarCurso, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property MudarCursoHasValue As Boolean
			Get
				' False only when MudarCurso is NULL.
				Return GetColumnValue(Of Boolean?)(Columns.MudarCurso).HasValue
			End Get
			Set
			Dim nullableVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.MudarCurso)
            ' False clears the column, even when it held True.
            If Not value Then
				SetColumnValue(Columns.MudarCurso, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Example: a NULL becomes False, and a stored True stays True.
						SetColumnValue(Columns.MudarCurso, False)
			End If
			End Set
		End Property


		''' <summary>
		''' The XML attribute is Id_Curso and the column is ID_Curso.
		''' </summary>
		<XmlAttribute("Id_Curso")>
		Public Property Id_Curso As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.Id_Curso)
				' A NULL and a stored 0 both give 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number. Only Id_CursoHasValue can bring back NULL.
				SetColumnValue(Columns.Id_Curso, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Id_CursoHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.Id_Curso).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Curso)
            If Not value Then
				SetColumnValue(Columns.Id_Curso, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes 0, and a number already stored is left alone.
						SetColumnValue(Columns.Id_Curso, 0)
			End If
			End Set
		End Property


		''' <summary>
		''' The XML attribute "Le" follows the property name, not the column name "LE".
		''' </summary>
		<XmlAttribute("Le")>
		Public Property Le As String
			Get
				Return GetColumnValue(Of String)(Columns.Le)
			End Get
			Set(ByVal value As String)
				' Writes to the column LE, declared at 20 characters. Nothing here shortens longer
				' text.
				SetColumnValue(Columns.Le, value)
			End Set
		End Property


		<XmlAttribute("Disc1")>
		Public Property Disc1 As String
			Get
				' Returned unchanged, as with Disc2 and Disc3.
				Return GetColumnValue(Of String)(Columns.Disc1)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Disc1, value)
			End Set
		End Property


		<XmlAttribute("Disc2")>
		Public Property Disc2 As String
			Get
				Return GetColumnValue(Of String)(Columns.Disc2)
			End Get
			Set(ByVal value As String)
				' Stores the text as given. There is no check against the 20 declared characters.
				SetColumnValue(Columns.Disc2, value)
			End Set
		End Property


		<XmlAttribute("Disc3")>
		Public Property Disc3 As String
			Get
				Return GetColumnValue(Of String)(Columns.Disc3)
			End Get
			Set(ByVal value As String)
				' Same as Disc1 and Disc2: no length check here.
				SetColumnValue(Columns.Disc3, value)
			End Set
		End Property


		<XmlAttribute("MudarEscola")>
		Public Property MudarEscola As Boolean
			Get
				' A NULL reads as False.
				Dim result = GetColumnValue(Of Boolean?)(Columns.MudarEscola)
				Return If(result.HasValue, result.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Stores only this Boolean flag. The five MudarEscola text properties are separate
				' columns and are not touched.
				SetColumnValue(Columns.MudarEscola, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property MudarEscolaHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Boolean?)(Columns.MudarEscola).HasValue
			End Get
			Set
			Dim nullableVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.MudarEscola)
            If Not value Then
				SetColumnValue(Columns.MudarEscola, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Example: a NULL becomes False, and a stored True stays True.
						SetColumnValue(Columns.MudarEscola, False)
			End If
			End Set
		End Property


		<XmlAttribute("MudarEscola1")>
		Public Property MudarEscola1 As String
			Get
				' Text, unrelated in type to the Boolean MudarEscola property.
				Return GetColumnValue(Of String)(Columns.MudarEscola1)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.MudarEscola1, value)
			End Set
		End Property


		<XmlAttribute("MudarEscola2")>
		Public Property MudarEscola2 As String
			Get
				Return GetColumnValue(Of String)(Columns.MudarEscola2)
			End Get
			Set(ByVal value As String)
				' Stores the text as given, like MudarEscola1.
				SetColumnValue(Columns.MudarEscola2, value)
			End Set
		End Property


		<XmlAttribute("MudarEscola3")>
		Public Property MudarEscola3 As String
			Get
				Return GetColumnValue(Of String)(Columns.MudarEscola3)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.MudarEscola3, value)
			End Set
		End Property


		<XmlAttribute("MudarEscola4")>
		Public Property MudarEscola4 As String
			Get
				Return GetColumnValue(Of String)(Columns.MudarEscola4)
			End Get
			Set(ByVal value As String)
				' Stores the text as given, the last of the four adjacent MudarEscola text
				' columns.
				SetColumnValue(Columns.MudarEscola4, value)
			End Set
		End Property


		<XmlAttribute("IDEscola")>
		Public Property IDEscola As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.IDEscola)
				' A NULL and a stored 0 both read as 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number.
				SetColumnValue(Columns.IDEscola, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IDEscolaHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.IDEscola).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.IDEscola)
            If Not value Then
				SetColumnValue(Columns.IDEscola, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Only a NULL column becomes 0. A stored number is kept.
						SetColumnValue(Columns.IDEscola, 0)
			End If
			End Set
		End Property


		<XmlAttribute("AnoLectivo")>
		Public Property AnoLectivo As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				' A NULL and a stored 0 both give 0. Check AnoLectivoHasValue before treating 0 as
				' a stored value.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number, with no range check.
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AnoLectivoHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not value Then
				SetColumnValue(Columns.AnoLectivo, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes 0.
						SetColumnValue(Columns.AnoLectivo, 0)
			End If
			End Set
		End Property


		<XmlAttribute("AnoTurma")>
		Public Property AnoTurma As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.AnoTurma)
				' A NULL and a stored 0 both give 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number.
				SetColumnValue(Columns.AnoTurma, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AnoTurmaHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.AnoTurma).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.AnoTurma)
            If Not value Then
				SetColumnValue(Columns.AnoTurma, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes 0.
						SetColumnValue(Columns.AnoTurma, 0)
			End If
			End Set
		End Property


		<XmlAttribute("TipoEE")>
		Public Property TipoEE As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.TipoEE)
				' A NULL and a stored 0 both give 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number. No particular values carry meaning here.
				SetColumnValue(Columns.TipoEE, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TipoEEHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.TipoEE).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.TipoEE)
            If Not value Then
				SetColumnValue(Columns.TipoEE, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes 0.
						SetColumnValue(Columns.TipoEE, 0)
			End If
			End Set
		End Property


		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn As DateTime
			Get
				Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' The substitute value is a fixed New DateTime(1900, 1, 1). ModifiedOn,
				' DataNascimento and their HasValue setters use the same date.
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				' Stores the DateTime as given. This setter does no conversion of kind or time
				' zone of its own.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				' Example: a stored 1900-01-01 gives True here and a NULL gives False, even though
				' both read the same through CreatedOn.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set
			Dim nullableVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
				' Clears CreatedOn to NULL.
				SetColumnValue(Columns.CreatedOn, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Turning HasValue on for a NULL date stores 1900-01-01. That date then
						' counts as a real value, and CreatedOnHasValue reports True.
						SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
			End Set
		End Property


		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy As String
			Get
				' Returned unchanged.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property


		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn As DateTime
			Get
				Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				' Same 1900-01-01 substitute as CreatedOn.
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				' Stores the DateTime as given.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set
			Dim nullableVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' Reached only for a NULL column, which then gets 1900-01-01.
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
			End Set
		End Property


		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy As String
			Get
				' Returned unchanged.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property


		<XmlAttribute("TemIrmaosNasEscolasPretendidas")>
		Public Property TemIrmaosNasEscolasPretendidas As Boolean
			Get
				Dim result = GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas)
				' A NULL reads as False.
				Return If(result.HasValue, result.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Always stores True or False.
				SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TemIrmaosNasEscolasPretendidasHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas).HasValue
			End Get
			Set
			Dim nullableVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas)
            If Not value Then
				SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes False.
						SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, False)
			End If
			End Set
		End Property


		<XmlAttribute("NomeEscolaIrmaoFrequenta")>
		Public Property NomeEscolaIrmaoFrequenta As String
			Get
				' Returned unchanged.
				Return GetColumnValue(Of String)(Columns.NomeEscolaIrmaoFrequenta)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.NomeEscolaIrmaoFrequenta, value)
			End Set
		End Property


		<XmlAttribute("NomeIrmao")>
		Public Property NomeIrmao As String
			Get
				' Returned unchanged.
				Return GetColumnValue(Of String)(Columns.NomeIrmao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeIrmao, value)
			End Set
		End Property


		<XmlAttribute("AnoEscolaridadeIrmao")>
		Public Property AnoEscolaridadeIrmao As String
			Get
				' Text returned unchanged. No number is parsed from it.
				Return GetColumnValue(Of String)(Columns.AnoEscolaridadeIrmao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.AnoEscolaridadeIrmao, value)
			End Set
		End Property


		<XmlAttribute("IdadeIrmao")>
		Public Property IdadeIrmao As String
			Get
				' Text as well. Any age arithmetic has to parse it first.
				Return GetColumnValue(Of String)(Columns.IdadeIrmao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.IdadeIrmao, value)
			End Set
		End Property


		<XmlAttribute("CursoPretendido")>
		Public Property CursoPretendido As String
			Get
				' Returned unchanged. It is independent of the Id_Curso number.
				Return GetColumnValue(Of String)(Columns.CursoPretendido)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CursoPretendido, value)
			End Set
		End Property


		<XmlAttribute("MoralNaEscolaPretendida")>
		Public Property MoralNaEscolaPretendida As Boolean
			Get
				Dim result = GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida)
				' A NULL reads as False.
				Return If(result.HasValue, result.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Always stores True or False.
				SetColumnValue(Columns.MoralNaEscolaPretendida, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property MoralNaEscolaPretendidaHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida).HasValue
			End Get
			Set
			Dim nullableVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida)
            If Not value Then
				SetColumnValue(Columns.MoralNaEscolaPretendida, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes False.
						SetColumnValue(Columns.MoralNaEscolaPretendida, False)
			End If
			End Set
		End Property


		<XmlAttribute("NomeMoralNaEscolaPretendida")>
		Public Property NomeMoralNaEscolaPretendida As String
			Get
				' Returned unchanged.
				Return GetColumnValue(Of String)(Columns.NomeMoralNaEscolaPretendida)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeMoralNaEscolaPretendida, value)
			End Set
		End Property


		<XmlAttribute("MudarEscola5")>
		Public Property MudarEscola5 As String
			Get
				' Returned unchanged. It lives at index 37, apart from MudarEscola1 to
				' MudarEscola4.
				Return GetColumnValue(Of String)(Columns.MudarEscola5)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.MudarEscola5, value)
			End Set
		End Property


		<XmlAttribute("Observacoes")>
		Public Property Observacoes As String
			Get
				' Text from the one unbounded column, declared with MaxLength -1, returned
				' unchanged.
				Return GetColumnValue(Of String)(Columns.Observacoes)
			End Get
			Set(ByVal value As String)
				' No length is declared for Observacoes in the schema, so no length limit applies
				' at this level.
				SetColumnValue(Columns.Observacoes, value)
			End Set
		End Property


		<XmlAttribute("EMRStatus")>
		Public Property EMRStatus As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.EMRStatus)
				' A NULL and a stored 0 both read as 0. EMRStatusHasValue tells them apart.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number.
				SetColumnValue(Columns.EMRStatus, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property EMRStatusHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.EMRStatus).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.EMRStatus)
            If Not value Then
				SetColumnValue(Columns.EMRStatus, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes 0.
						SetColumnValue(Columns.EMRStatus, 0)
			End If
			End Set
		End Property


		<XmlAttribute("Telemovel")>
		Public Property Telemovel As String
			Get
				' Returned unchanged.
				Return GetColumnValue(Of String)(Columns.Telemovel)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.Telemovel, value)
			End Set
		End Property


		<XmlAttribute("IdTipoIdentificacao")>
		Public Property IdTipoIdentificacao As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao)
				' A NULL and a stored 0 both give 0.
				Return If(result.HasValue, result.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Always stores a number.
				SetColumnValue(Columns.IdTipoIdentificacao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IdTipoIdentificacaoHasValue As Boolean
			Get
				' False only for NULL.
				Return GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao).HasValue
			End Get
			Set
			Dim nullableVal As Integer? = GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao)
            If Not value Then
				SetColumnValue(Columns.IdTipoIdentificacao, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' A NULL becomes 0.
						SetColumnValue(Columns.IdTipoIdentificacao, 0)
			End If
			End Set
		End Property


		<XmlAttribute("NumIdentificacao")>
		Public Property NumIdentificacao As String
			Get
				' Returned unchanged, leading zeros included.
				Return GetColumnValue(Of String)(Columns.NumIdentificacao)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.NumIdentificacao, value)
			End Set
		End Property


		<XmlAttribute("DataNascimento")>
		Public Property DataNascimento As DateTime
			Get
				Dim result = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
				' A NULL birth date reads as 1900-01-01. Any age worked out from this property
				' without checking DataNascimentoHasValue would be based on that date.
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataNascimento, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataNascimentoHasValue As Boolean
			Get
				' Example: a stored 1900-01-01 gives True and a NULL gives False.
				Return GetColumnValue(Of DateTime?)(Columns.DataNascimento).HasValue
			End Get
			Set
			Dim nullableVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
            If Not value Then
				' Clears the birth date to NULL.
				SetColumnValue(Columns.DataNascimento, Nothing)
                        ElseIf value And Not nullableVal.HasValue Then
						' For a NULL birth date, True stores 1900-01-01. After that,
						' DataNascimentoHasValue reports True, and the date cannot be told apart
						' from one entered as 1900-01-01.
						SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
			End If
			End Set
		End Property


		<XmlAttribute("Sexo")>
		Public Property Sexo As String
			Get
				' The last property. Text returned unchanged.
				Return GetColumnValue(Of String)(Columns.Sexo)
			End Get
			Set(ByVal value As String)
				' Stores the text as given.
				SetColumnValue(Columns.Sexo, value)
			End Set
		End Property


#End Region


#Region "ACTIVERECORD METODOS EXTENSIONS"

#Region "Inserir registos"
        ''' <summary>
        ''' Insert an item into some table for _Database
        ''' </summary>
        Public Shared Sub Insert(varFk_Matricula As Integer, _
                                varTransita As Boolean, _
                                varFk_EncarregadoEducacao As Integer, _
                                varNomeEE As String, _
                                varMorada As String, _
                                varIDCodigoPostal As Integer, _
                                varTelefone As String, _
                                varEmr_Unused As Boolean, _
                                varEMRDesc As String, _
                                varMudarCurso As Boolean, _
                                varId_Curso As Integer, _
                                varLe As String, _
                                varDisc1 As String, _
                                varDisc2 As String, _
                                varDisc3 As String, _
                                varMudarEscola As Boolean, _
                                varMudarEscola1 As String, _
                                varMudarEscola2 As String, _
                                varMudarEscola3 As String, _
                                varMudarEscola4 As String, _
                                varIDEscola As Integer, _
                                varAnoLectivo As Integer, _
                                varAnoTurma As Integer, _
                                varTipoEE As Integer, _
                                varCreatedOn As DateTime, _
                                varCreatedBy As String, _
                                varModifiedOn As DateTime, _
                                varModifiedBy As String, _
                                varTemIrmaosNasEscolasPretendidas As Boolean, _
                                varNomeEscolaIrmaoFrequenta As String, _
                                varNomeIrmao As String, _
                                varAnoEscolaridadeIrmao As String, _
                                varIdadeIrmao As String, _
                                varCursoPretendido As String, _
                                varMoralNaEscolaPretendida As Boolean, _
                                varNomeMoralNaEscolaPretendida As String, _
                                varMudarEscola5 As String, _
                                varObservacoes As String, _
                                varEMRStatus As Integer, _
                                varTelemovel As String, _
                                varIdTipoIdentificacao As Integer, _
                                varNumIdentificacao As String, _
                                varDataNascimento As DateTime, _
                                varSexo As String)
            ' Builds a new row with the parameterless constructor, so defaults are applied and the
            ' row is marked new before the fields are assigned.
            Dim newItem As New RenovacaoMatricula10ano()
            ' Every Integer, Boolean and DateTime parameter here is non-nullable. A row inserted
            ' through this routine always gets a value in those columns, such as 0, False or a
            ' real date, and never NULL. To store NULL, create an instance, set the matching
            ' HasValue property to False and save it directly.
            newItem.Fk_Matricula = varFk_Matricula
            ' The column parameters follow the schema order from index 1 onward. Index 0, the
            ' generated key, has no parameter here.
            newItem.Transita = varTransita
            newItem.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
            newItem.NomeEE = varNomeEE
            newItem.Morada = varMorada
            newItem.IDCodigoPostal = varIDCodigoPostal
            newItem.Telefone = varTelefone
            newItem.Emr_Unused = varEmr_Unused
            newItem.EMRDesc = varEMRDesc
            newItem.MudarCurso = varMudarCurso
            ' A 0 passed here is stored as 0, not as NULL.
            newItem.Id_Curso = varId_Curso
            newItem.Le = varLe
            newItem.Disc1 = varDisc1
            newItem.Disc2 = varDisc2
            newItem.Disc3 = varDisc3
            newItem.MudarEscola = varMudarEscola
            newItem.MudarEscola1 = varMudarEscola1
            newItem.MudarEscola2 = varMudarEscola2
            newItem.MudarEscola3 = varMudarEscola3
            newItem.MudarEscola4 = varMudarEscola4
            ' Same for IDEscola: a 0 is stored as 0.
            newItem.IDEscola = varIDEscola
            newItem.AnoLectivo = varAnoLectivo
            newItem.AnoTurma = varAnoTurma
            newItem.TipoEE = varTipoEE
            ' The four audit fields are taken from the caller like any other column. Nothing in
            ' this routine fills them in from the clock or the user name itself.
            newItem.CreatedOn = varCreatedOn
            ' varCreatedBy comes from the caller. The name passed to Save further down comes from
            ' a different source, the HTTP or thread identity.
            newItem.CreatedBy = varCreatedBy
            newItem.ModifiedOn = varModifiedOn
            newItem.ModifiedBy = varModifiedBy
            ' False is stored as False. This routine offers no NULL for Boolean columns.
            newItem.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas
            newItem.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta
            newItem.NomeIrmao = varNomeIrmao
            newItem.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao
            newItem.IdadeIrmao = varIdadeIrmao
            newItem.CursoPretendido = varCursoPretendido
            newItem.MoralNaEscolaPretendida = varMoralNaEscolaPretendida
            newItem.NomeMoralNaEscolaPretendida = varNomeMoralNaEscolaPretendida
            newItem.MudarEscola5 = varMudarEscola5
            ' Observacoes is declared with MaxLength -1, so the schema sets no length for it.
            newItem.Observacoes = varObservacoes
            newItem.EMRStatus = varEMRStatus
            newItem.Telemovel = varTelemovel
            newItem.IdTipoIdentificacao = varIdTipoIdentificacao
            newItem.NumIdentificacao = varNumIdentificacao
            ' A caller without a birth date still has to pass a DateTime. Passing New
            ' DateTime(1900, 1, 1) makes DataNascimento read the same as a NULL would, but
            ' DataNascimentoHasValue then reports True.
            newItem.DataNascimento = varDataNascimento
            ' With this last assignment, all 44 non-key columns have been set.
            newItem.Sexo = varSexo

            ' Inside a web request, the request's user name is handed to Save. Outside one, for
            ' example in a background thread or a service, the thread principal's name is used
            ' instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' Save is given the request's Identity.Name. This routine does not inspect or
                ' check that name.
                newItem.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Reached only when there is no current HTTP context. The name comes from
                ' Thread.CurrentPrincipal, which belongs to whatever principal the calling thread
                ' carries.
                newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Actualizar registos "
        ''' <summary>
        ''' Update an item into some table for _Database
        ''' </summary>
        Public Shared Sub Update(varPk_RenovacaoMatricula10 As Integer, _
                                varFk_Matricula As Integer, _
                                varTransita As Boolean, _
                                varFk_EncarregadoEducacao As Integer, _
                                varNomeEE As String, _
                                varMorada As String, _
                                varIDCodigoPostal As Integer, _
                                varTelefone As String, _
                                varEmr_Unused As Boolean, _
                                varEMRDesc As String, _
                                varMudarCurso As Boolean, _
                                varId_Curso As Integer, _
                                varLe As String, _
                                varDisc1 As String, _
                                varDisc2 As String, _
                                varDisc3 As String, _
                                varMudarEscola As Boolean, _
                                varMudarEscola1 As String, _
                                varMudarEscola2 As String, _
                                varMudarEscola3 As String, _
                                varMudarEscola4 As String, _
                                varIDEscola As Integer, _
                                varAnoLectivo As Integer, _
                                varAnoTurma As Integer, _
                                varTipoEE As Integer, _
                                varCreatedOn As DateTime, _
                                varCreatedBy As String, _
                                varModifiedOn As DateTime, _
                                varModifiedBy As String, _
                                varTemIrmaosNasEscolasPretendidas As Boolean, _
                                varNomeEscolaIrmaoFrequenta As String, _
                                varNomeIrmao As String, _
                                varAnoEscolaridadeIrmao As String, _
                                varIdadeIrmao As String, _
                                varCursoPretendido As String, _
                                varMoralNaEscolaPretendida As Boolean, _
                                varNomeMoralNaEscolaPretendida As String, _
                                varMudarEscola5 As String, _
                                varObservacoes As String, _
                                varEMRStatus As Integer, _
                                varTelemovel As String, _
                                varIdTipoIdentificacao As Integer, _
                                varNumIdentificacao As String, _
                                varDataNascimento As DateTime, _
                                varSexo As String)
            ' Rewrites an existing row without reading it first. A fresh instance is filled from
            ' the parameters and then marked as not new, so Save issues an update against the
            ' given primary key.
            Dim item As New RenovacaoMatricula10ano()
            ' Selects the row to update. A key with no matching row still goes through Save as an
            ' update, and no new row is created.
            item.Pk_RenovacaoMatricula10 = varPk_RenovacaoMatricula10
            ' Like Insert, every column is assigned from a parameter, including CreatedOn and
            ' CreatedBy. Callers must pass the stored values back unchanged to keep them, or they
            ' are replaced.
            item.Fk_Matricula = varFk_Matricula
            ' All 45 columns, the key included, are assigned in this routine. None of the defaults
            ' applied by the constructor therefore reach the update.
            item.Transita = varTransita
            item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
            item.NomeEE = varNomeEE
            item.Morada = varMorada
            item.IDCodigoPostal = varIDCodigoPostal
            item.Telefone = varTelefone
            item.Emr_Unused = varEmr_Unused
            item.EMRDesc = varEMRDesc
            item.MudarCurso = varMudarCurso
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
            ' Same order as the Insert assignments, so the two routines can be compared line by
            ' line.
            item.IDEscola = varIDEscola
            item.AnoLectivo = varAnoLectivo
            item.AnoTurma = varAnoTurma
            item.TipoEE = varTipoEE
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
            item.DataNascimento = varDataNascimento
            ' The last assignment. The instance now holds a full row built only from the
            ' parameters, with nothing read from the database.
            item.Sexo = varSexo
            ' Has to come after construction, because the parameterless constructor calls MarkNew.
            ' Without this line, Save would insert a second row instead of updating the existing
            ' one.
            item.IsNew = False

            ' Same user name choice as in Insert: the HTTP context user when a request is active,
            ' and the thread principal otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' The same Save call as in Insert. With IsNew now False, Save takes the update
                ' path.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' The thread principal branch, reached only when there is no HTTP context.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column is fetched by its position in the list built by GetTableSchema, not by
        ''' name. These indexes, 0 to 44, have to be kept in step with the order of the Columns.Add
        ''' calls.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RenovacaoMatricula10Column() As TableSchema.TableColumn
            Get
                ' Index 0 is the first column added, PK_RenovacaoMatricula10.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Matricula, a nullable Int32.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TransitaColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is Transita, a Boolean.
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
                ' Index 4 is NomeEE, AnsiString 255.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is Morada.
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
                ' Index 7 is Telefone.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Emr_UnusedColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is EMR_Unused.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property EMRDescColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is EMRDesc, AnsiString 50.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property MudarCursoColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is MudarCurso.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Id_CursoColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is ID_Curso.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property LeColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is LE, AnsiString 20.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Disc1Column() As TableSchema.TableColumn
            Get
                ' Index 13 is Disc1.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Disc2Column() As TableSchema.TableColumn
            Get
                ' Index 14 is Disc2.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property Disc3Column() As TableSchema.TableColumn
            Get
                ' Index 15 is Disc3.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property MudarEscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is the Boolean MudarEscola.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property MudarEscola1Column() As TableSchema.TableColumn
            Get
                ' Index 17 is MudarEscola1, a text column.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property MudarEscola2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property MudarEscola3Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property MudarEscola4Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property IDEscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 21 is IDEscola.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                ' Index 22 is AnoLectivo.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property AnoTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property TipoEEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 25 is CreatedOn, the first DateTime column.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 28 is ModifiedBy.
                Return Schema.Columns(28)
            End Get
        End Property

        Public Shared ReadOnly Property TemIrmaosNasEscolasPretendidasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property NomeEscolaIrmaoFrequentaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property

        Public Shared ReadOnly Property NomeIrmaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property AnoEscolaridadeIrmaoColumn() As TableSchema.TableColumn
            Get
                ' Index 32 is AnoEscolaridadeIrmao, a text column.
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property IdadeIrmaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property CursoPretendidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property

        Public Shared ReadOnly Property MoralNaEscolaPretendidaColumn() As TableSchema.TableColumn
            Get
                ' Index 35 is MoralNaEscolaPretendida, the last Boolean column.
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property NomeMoralNaEscolaPretendidaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property MudarEscola5Column() As TableSchema.TableColumn
            Get
                ' Index 37 is MudarEscola5, away from MudarEscola1 to MudarEscola4.
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                ' Index 38 is Observacoes, declared with MaxLength -1.
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property EMRStatusColumn() As TableSchema.TableColumn
            Get
                ' Index 39 is EMRStatus.
                Return Schema.Columns(39)
            End Get
        End Property

        Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(40)
            End Get
        End Property

        Public Shared ReadOnly Property IdTipoIdentificacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 41 is IdTipoIdentificacao.
                Return Schema.Columns(41)
            End Get
        End Property

        Public Shared ReadOnly Property NumIdentificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(42)
            End Get
        End Property

        Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 43 is DataNascimento, the last DateTime column.
                Return Schema.Columns(43)
            End Get
        End Property

        Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
            Get
                ' Index 44 is the last of the 45 columns. Adding a column at the end of
                ' GetTableSchema leaves all the existing indexes valid, while adding one anywhere
                ' else does not.
                Return Schema.Columns(44)
            End Get
        End Property

#End Region


	End Class

End Namespace
