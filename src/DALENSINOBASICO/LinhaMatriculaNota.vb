' Maps each row of the dbo.M_LinhaMatriculaNotas table to a SubSonic ActiveRecord object. Every
' column is read and written by name through the base class's GetColumnValue and SetColumnValue.
' The table layout is built in code and shared by all instances: constructors and the Schema
' property call SetSQLProps, which builds the column list only while the base class's
' IsSchemaInitialized flag is false, stores it as BaseSchema and registers it with the
' SubSonicProviderEnsinoBasico provider. Nullable integer, date and Boolean columns are shown as
' plain values with fixed fallbacks, each paired with a HasValue property that reads or sets
' nullness. Shared Insert and Update methods take one argument per column, fill a fresh instance
' and save it under the current user name.
#Region " Imports "
Imports System
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
#End Region

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Marked Serializable and derived from the generic ActiveRecord over itself, so base-class
    ''' members such as GetColumnValue, Save, IsNew and the shared BaseSchema slot all act on this
    ''' one table. An instance holds one row's values. The table description is shared state, read
    ''' by every instance and by the shared Column properties further down.
    ''' </summary>
    <Serializable()> _
	Public Class LinhaMatriculaNota
		Inherits SubSonic.ActiveRecord(Of LinhaMatriculaNota)
        #Region ".ctors and Default Settings"
        
		''' <summary>
		''' Builds a blank row meant for insertion. The schema is set up first, then the base
		''' class's default values are applied, then the object is marked new, so a later Save takes
		''' the insert path rather than the update path.
		''' </summary>
		Public Sub New()
			' This has to run before anything that reads the column list. Applying defaults to, or
			' loading a row into, an instance whose table has not been described yet would leave
			' those steps with no columns to work on.
			Me.SetSQLProps()
			InitSetDefaults()
			' Marks the object as not yet stored. The shared Update method later reverses this by
			' setting IsNew to False, because it builds its object through this same constructor.
			MarkNew()
		End Sub
	
		''' <summary>
		''' Alternative blank constructor that never calls InitSetDefaults. With False, no default
		''' step of any kind runs before the object is marked new. With True, the base class's
		''' ForceDefaults is used instead of SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			' ForceDefaults is the only default step on this path, and it runs only when the
			' caller asks for it. The schema call above it must still come first for the same
			' reason as in the parameterless constructor.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' A thin wrapper, so the parameterless constructor and both loading constructors share one
		''' call into the base class's SetDefaults. A change to default handling made here affects
		''' all three of them but not the Boolean constructor.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
	
		''' <summary>
		''' Loads the row whose primary key matches keyID. The key is typed Object and is handed to
		''' the base class as it is. For example, passing the Integer 42 looks up the row where
		''' PK_LinhaMatriculaNota is 42.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			' Defaults are applied before the load, so the values the load brings in are the ones
			' left on the object afterwards.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any single column instead of the key. columnName must be one of the names
		''' declared in GetTableSchema; the strings in the Columns structure are the matching source
		''' for them.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			' The name and value go to the base class unchanged. This class does not check that
			' the name exists, so a misspelled name only shows up in the base class or the
			' database.
			LoadByParam(columnName,columnValue)
		End Sub
		
        ''' <summary>
        ''' Shared entry point that makes sure the table description exists. It is Protected, so
        ''' only this class and its subclasses call it directly. Outside callers reach it through
        ''' the Schema property.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region
		
        #Region ".Schema"
        ''' <summary>
        ''' Lazily exposes the shared table description. Every Column property, CreateQuery and the
        ''' Columns-based lookups reach the schema through here, so the first such access builds it
        ''' even when no instance has been constructed yet.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
                    ' BaseSchema is the base class's shared slot. It stays Nothing until
                    ' GetTableSchema assigns it near the end of the build, so this test is what
                    ' triggers construction on first use.
                    If BaseSchema Is Nothing Then
                        SetSQLProps()
                    End If
                    Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the column list in a fixed order and then publishes it. The Column properties
		''' below fetch columns by position, so they depend on the order of the Add calls. Inserting
		''' a new column anywhere except at the end would shift every later index.
		''' </summary>
		Private Shared Sub GetTableSchema()           
			' Guard that stops repeated constructor calls from rebuilding and re-registering the
			' table. Only calls made while the flag is false do the work.
			If Not IsSchemaInitialized Then
				'Schema declaration                                                                                                                           
                Dim schemaTable as TableSchema.Table = new TableSchema.Table("M_LinhaMatriculaNotas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' Starts with an empty collection. Each block below creates a TableColumn bound to
				' schemaTable, fills in its attributes and appends it, which fixes its index.
				schemaTable.Columns = new TableSchema.TableColumnCollection()                
				' The dbo schema name and the table name M_LinhaMatriculaNotas together identify
				' the table for the provider picked when schemaTable was created.
				schemaTable.SchemaName = "dbo"
				'-------------------------------------------------------------------------------------------------------------------------------------------
				'column declarations:
				
				Dim colvarPkLinhaMatriculaNota As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Position 0. This ColumnName string must match Columns.Pk_LinhaMatriculaNota
				' exactly, because the properties read and write values by that name.
				colvarPkLinhaMatriculaNota.ColumnName = "PK_LinhaMatriculaNota"
				colvarPkLinhaMatriculaNota.DataType = DbType.Int32
				colvarPkLinhaMatriculaNota.MaxLength = 0
				' AutoIncrement tells SubSonic that the database generates this value. That is why
				' Insert takes no key argument while Update requires one.
				colvarPkLinhaMatriculaNota.AutoIncrement = true
				' This is the only column declared non-nullable and the only primary key.
				' LoadByKey and an update-mode save identify the row through it.
				colvarPkLinhaMatriculaNota.IsNullable = false
				colvarPkLinhaMatriculaNota.IsPrimaryKey = true
				colvarPkLinhaMatriculaNota.IsForeignKey = false
				colvarPkLinhaMatriculaNota.IsReadOnly = false
				schemaTable.Columns.Add(colvarPkLinhaMatriculaNota)
				
				' Position 1. Every column after the key is declared nullable. The matching
				' Integer, DateTime and Boolean properties mirror this with HasValue companions,
				' and the string properties simply return Nothing.
				Dim colvarFkLinhaMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkLinhaMatricula.ColumnName = "FK_LinhaMatricula"
				colvarFkLinhaMatricula.DataType = DbType.Int32
				colvarFkLinhaMatricula.MaxLength = 0
				colvarFkLinhaMatricula.AutoIncrement = false
				colvarFkLinhaMatricula.IsNullable = true
				colvarFkLinhaMatricula.IsPrimaryKey = false
				' All FK_ columns are plain Int32 values with IsForeignKey set to False, so the
				' schema built here holds no link to any other table.
				colvarFkLinhaMatricula.IsForeignKey = false
				colvarFkLinhaMatricula.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkLinhaMatricula)
				
				' Positions 2 to 7 alternate between the FK_AvaliacaoQuantitativaQualitativa and
				' FK_Alinea columns for suffixes 1, 2 and 3. This is the same order the Column
				' properties use for indices 2 to 7.
				Dim colvarFkAvaliacaoQuantitativaQualitativa1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.DataType = DbType.Int32
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.MaxLength = 0
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.AutoIncrement = false
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsNullable = true
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsPrimaryKey = false
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsForeignKey = false
				colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkAvaliacaoQuantitativaQualitativa1Periodo)
				
				Dim colvarFkAlinea1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAlinea1Periodo.ColumnName = "FK_Alinea1Periodo"
				colvarFkAlinea1Periodo.DataType = DbType.Int32
				colvarFkAlinea1Periodo.MaxLength = 0
				colvarFkAlinea1Periodo.AutoIncrement = false
				colvarFkAlinea1Periodo.IsNullable = true
				colvarFkAlinea1Periodo.IsPrimaryKey = false
				colvarFkAlinea1Periodo.IsForeignKey = false
				colvarFkAlinea1Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkAlinea1Periodo)
				
				Dim colvarFkAvaliacaoQuantitativaQualitativa2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.DataType = DbType.Int32
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.MaxLength = 0
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.AutoIncrement = false
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsNullable = true
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsPrimaryKey = false
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsForeignKey = false
				colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkAvaliacaoQuantitativaQualitativa2Periodo)
				
				Dim colvarFkAlinea2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAlinea2Periodo.ColumnName = "FK_Alinea2Periodo"
				colvarFkAlinea2Periodo.DataType = DbType.Int32
				colvarFkAlinea2Periodo.MaxLength = 0
				colvarFkAlinea2Periodo.AutoIncrement = false
				colvarFkAlinea2Periodo.IsNullable = true
				colvarFkAlinea2Periodo.IsPrimaryKey = false
				colvarFkAlinea2Periodo.IsForeignKey = false
				colvarFkAlinea2Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkAlinea2Periodo)
				
				Dim colvarFkAvaliacaoQuantitativaQualitativa3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.DataType = DbType.Int32
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.MaxLength = 0
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.AutoIncrement = false
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsNullable = true
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsPrimaryKey = false
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsForeignKey = false
				colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkAvaliacaoQuantitativaQualitativa3Periodo)
				
				Dim colvarFkAlinea3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAlinea3Periodo.ColumnName = "FK_Alinea3Periodo"
				colvarFkAlinea3Periodo.DataType = DbType.Int32
				colvarFkAlinea3Periodo.MaxLength = 0
				colvarFkAlinea3Periodo.AutoIncrement = false
				colvarFkAlinea3Periodo.IsNullable = true
				colvarFkAlinea3Periodo.IsPrimaryKey = false
				colvarFkAlinea3Periodo.IsForeignKey = false
				colvarFkAlinea3Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkAlinea3Periodo)
				
				' Positions 8 to 11 hold CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. The two
				' DateTime columns are nullable and read back as 1900-01-01 when they are empty.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' DbType.AnsiString marks a non-Unicode text column. Its declared length here is
				' 250.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' Position 12. Integer.MaxValue as MaxLength means the schema sets no practical
				' limit, unlike the 50, 250, 255 and 8000 limits used elsewhere in this table.
				Dim colvarSintese1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSintese1Periodo.ColumnName = "Sintese1Periodo"
				colvarSintese1Periodo.DataType = DbType.AnsiString
				colvarSintese1Periodo.MaxLength = Integer.MaxValue
				colvarSintese1Periodo.AutoIncrement = false
				colvarSintese1Periodo.IsNullable = true
				colvarSintese1Periodo.IsPrimaryKey = false
				colvarSintese1Periodo.IsForeignKey = false
				colvarSintese1Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarSintese1Periodo)
				
				' Positions 12 to 17 pair each Sintese text column with its FK_PropostaAvaliacao
				' integer, starting with suffix 1. The integers therefore sit at indices 13, 15
				' and 17.
				Dim colvarFkPropostaAvaliacao1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkPropostaAvaliacao1Periodo.ColumnName = "FK_PropostaAvaliacao1Periodo"
				colvarFkPropostaAvaliacao1Periodo.DataType = DbType.Int32
				colvarFkPropostaAvaliacao1Periodo.MaxLength = 0
				colvarFkPropostaAvaliacao1Periodo.AutoIncrement = false
				colvarFkPropostaAvaliacao1Periodo.IsNullable = true
				colvarFkPropostaAvaliacao1Periodo.IsPrimaryKey = false
				colvarFkPropostaAvaliacao1Periodo.IsForeignKey = false
				colvarFkPropostaAvaliacao1Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkPropostaAvaliacao1Periodo)
				
				Dim colvarSintese2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSintese2Periodo.ColumnName = "Sintese2Periodo"
				colvarSintese2Periodo.DataType = DbType.AnsiString
				colvarSintese2Periodo.MaxLength = Integer.MaxValue
				colvarSintese2Periodo.AutoIncrement = false
				colvarSintese2Periodo.IsNullable = true
				colvarSintese2Periodo.IsPrimaryKey = false
				colvarSintese2Periodo.IsForeignKey = false
				colvarSintese2Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarSintese2Periodo)
				
				Dim colvarFkPropostaAvaliacao2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkPropostaAvaliacao2Periodo.ColumnName = "FK_PropostaAvaliacao2Periodo"
				colvarFkPropostaAvaliacao2Periodo.DataType = DbType.Int32
				colvarFkPropostaAvaliacao2Periodo.MaxLength = 0
				colvarFkPropostaAvaliacao2Periodo.AutoIncrement = false
				colvarFkPropostaAvaliacao2Periodo.IsNullable = true
				colvarFkPropostaAvaliacao2Periodo.IsPrimaryKey = false
				colvarFkPropostaAvaliacao2Periodo.IsForeignKey = false
				colvarFkPropostaAvaliacao2Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkPropostaAvaliacao2Periodo)
				
				Dim colvarSintese3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSintese3Periodo.ColumnName = "Sintese3Periodo"
				colvarSintese3Periodo.DataType = DbType.AnsiString
				colvarSintese3Periodo.MaxLength = Integer.MaxValue
				colvarSintese3Periodo.AutoIncrement = false
				colvarSintese3Periodo.IsNullable = true
				colvarSintese3Periodo.IsPrimaryKey = false
				colvarSintese3Periodo.IsForeignKey = false
				colvarSintese3Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarSintese3Periodo)
				
				Dim colvarFkPropostaAvaliacao3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkPropostaAvaliacao3Periodo.ColumnName = "FK_PropostaAvaliacao3Periodo"
				colvarFkPropostaAvaliacao3Periodo.DataType = DbType.Int32
				colvarFkPropostaAvaliacao3Periodo.MaxLength = 0
				colvarFkPropostaAvaliacao3Periodo.AutoIncrement = false
				colvarFkPropostaAvaliacao3Periodo.IsNullable = true
				colvarFkPropostaAvaliacao3Periodo.IsPrimaryKey = false
				colvarFkPropostaAvaliacao3Periodo.IsForeignKey = false
				colvarFkPropostaAvaliacao3Periodo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkPropostaAvaliacao3Periodo)
				
				' Positions 18 to 26 come in triples per suffix: a 50-character text value, a
				' 250-character description and a nullable Boolean. The NotaProposta columns at 27
				' to 35 repeat the same triple shape.
				Dim colvarNota1P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota1P.ColumnName = "Nota1P"
				colvarNota1P.DataType = DbType.AnsiString
				colvarNota1P.MaxLength = 50
				colvarNota1P.AutoIncrement = false
				colvarNota1P.IsNullable = true
				colvarNota1P.IsPrimaryKey = false
				colvarNota1P.IsForeignKey = false
				colvarNota1P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota1P)
				
				Dim colvarNota1PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota1PDescricao.ColumnName = "Nota1PDescricao"
				colvarNota1PDescricao.DataType = DbType.AnsiString
				colvarNota1PDescricao.MaxLength = 250
				colvarNota1PDescricao.AutoIncrement = false
				colvarNota1PDescricao.IsNullable = true
				colvarNota1PDescricao.IsPrimaryKey = false
				colvarNota1PDescricao.IsForeignKey = false
				colvarNota1PDescricao.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota1PDescricao)
				
				' Boolean and nullable. That is why the Nota1PPositiva getter turns null into
				' False, and why Nota1PPositivaHasValue exists to tell the two apart.
				Dim colvarNota1PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota1PPositiva.ColumnName = "Nota1PPositiva"
				colvarNota1PPositiva.DataType = DbType.Boolean
				colvarNota1PPositiva.MaxLength = 0
				colvarNota1PPositiva.AutoIncrement = false
				colvarNota1PPositiva.IsNullable = true
				colvarNota1PPositiva.IsPrimaryKey = false
				colvarNota1PPositiva.IsForeignKey = false
				colvarNota1PPositiva.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota1PPositiva)
				
				Dim colvarNota2P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota2P.ColumnName = "Nota2P"
				colvarNota2P.DataType = DbType.AnsiString
				colvarNota2P.MaxLength = 50
				colvarNota2P.AutoIncrement = false
				colvarNota2P.IsNullable = true
				colvarNota2P.IsPrimaryKey = false
				colvarNota2P.IsForeignKey = false
				colvarNota2P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota2P)
				
				Dim colvarNota2PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota2PDescricao.ColumnName = "Nota2PDescricao"
				colvarNota2PDescricao.DataType = DbType.AnsiString
				colvarNota2PDescricao.MaxLength = 250
				colvarNota2PDescricao.AutoIncrement = false
				colvarNota2PDescricao.IsNullable = true
				colvarNota2PDescricao.IsPrimaryKey = false
				colvarNota2PDescricao.IsForeignKey = false
				colvarNota2PDescricao.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota2PDescricao)
				
				Dim colvarNota2PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota2PPositiva.ColumnName = "Nota2PPositiva"
				colvarNota2PPositiva.DataType = DbType.Boolean
				colvarNota2PPositiva.MaxLength = 0
				colvarNota2PPositiva.AutoIncrement = false
				colvarNota2PPositiva.IsNullable = true
				colvarNota2PPositiva.IsPrimaryKey = false
				colvarNota2PPositiva.IsForeignKey = false
				colvarNota2PPositiva.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota2PPositiva)
				
				Dim colvarNota3P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota3P.ColumnName = "Nota3P"
				colvarNota3P.DataType = DbType.AnsiString
				colvarNota3P.MaxLength = 50
				colvarNota3P.AutoIncrement = false
				colvarNota3P.IsNullable = true
				colvarNota3P.IsPrimaryKey = false
				colvarNota3P.IsForeignKey = false
				colvarNota3P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota3P)
				
				Dim colvarNota3PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota3PDescricao.ColumnName = "Nota3PDescricao"
				colvarNota3PDescricao.DataType = DbType.AnsiString
				colvarNota3PDescricao.MaxLength = 250
				colvarNota3PDescricao.AutoIncrement = false
				colvarNota3PDescricao.IsNullable = true
				colvarNota3PDescricao.IsPrimaryKey = false
				colvarNota3PDescricao.IsForeignKey = false
				colvarNota3PDescricao.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota3PDescricao)
				
				Dim colvarNota3PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota3PPositiva.ColumnName = "Nota3PPositiva"
				colvarNota3PPositiva.DataType = DbType.Boolean
				colvarNota3PPositiva.MaxLength = 0
				colvarNota3PPositiva.AutoIncrement = false
				colvarNota3PPositiva.IsNullable = true
				colvarNota3PPositiva.IsPrimaryKey = false
				colvarNota3PPositiva.IsForeignKey = false
				colvarNota3PPositiva.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota3PPositiva)
				
				' Position 27 starts the NotaProposta triples. They use the same types and lengths
				' as the Nota triples at 18 to 26.
				Dim colvarNotaProposta1P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta1P.ColumnName = "NotaProposta1P"
				colvarNotaProposta1P.DataType = DbType.AnsiString
				colvarNotaProposta1P.MaxLength = 50
				colvarNotaProposta1P.AutoIncrement = false
				colvarNotaProposta1P.IsNullable = true
				colvarNotaProposta1P.IsPrimaryKey = false
				colvarNotaProposta1P.IsForeignKey = false
				colvarNotaProposta1P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta1P)
				
				Dim colvarNotaProposta1PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta1PDescricao.ColumnName = "NotaProposta1PDescricao"
				colvarNotaProposta1PDescricao.DataType = DbType.AnsiString
				colvarNotaProposta1PDescricao.MaxLength = 250
				colvarNotaProposta1PDescricao.AutoIncrement = false
				colvarNotaProposta1PDescricao.IsNullable = true
				colvarNotaProposta1PDescricao.IsPrimaryKey = false
				colvarNotaProposta1PDescricao.IsForeignKey = false
				colvarNotaProposta1PDescricao.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta1PDescricao)
				
				Dim colvarNotaProposta1PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta1PPositiva.ColumnName = "NotaProposta1PPositiva"
				colvarNotaProposta1PPositiva.DataType = DbType.Boolean
				colvarNotaProposta1PPositiva.MaxLength = 0
				colvarNotaProposta1PPositiva.AutoIncrement = false
				colvarNotaProposta1PPositiva.IsNullable = true
				colvarNotaProposta1PPositiva.IsPrimaryKey = false
				colvarNotaProposta1PPositiva.IsForeignKey = false
				colvarNotaProposta1PPositiva.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta1PPositiva)
				
				Dim colvarNotaProposta2P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta2P.ColumnName = "NotaProposta2P"
				colvarNotaProposta2P.DataType = DbType.AnsiString
				colvarNotaProposta2P.MaxLength = 50
				colvarNotaProposta2P.AutoIncrement = false
				colvarNotaProposta2P.IsNullable = true
				colvarNotaProposta2P.IsPrimaryKey = false
				colvarNotaProposta2P.IsForeignKey = false
				colvarNotaProposta2P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta2P)
				
				Dim colvarNotaProposta2PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta2PDescricao.ColumnName = "NotaProposta2PDescricao"
				colvarNotaProposta2PDescricao.DataType = DbType.AnsiString
				colvarNotaProposta2PDescricao.MaxLength = 250
				colvarNotaProposta2PDescricao.AutoIncrement = false
				colvarNotaProposta2PDescricao.IsNullable = true
				colvarNotaProposta2PDescricao.IsPrimaryKey = false
				colvarNotaProposta2PDescricao.IsForeignKey = false
				colvarNotaProposta2PDescricao.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta2PDescricao)
				
				Dim colvarNotaProposta2PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta2PPositiva.ColumnName = "NotaProposta2PPositiva"
				colvarNotaProposta2PPositiva.DataType = DbType.Boolean
				colvarNotaProposta2PPositiva.MaxLength = 0
				colvarNotaProposta2PPositiva.AutoIncrement = false
				colvarNotaProposta2PPositiva.IsNullable = true
				colvarNotaProposta2PPositiva.IsPrimaryKey = false
				colvarNotaProposta2PPositiva.IsForeignKey = false
				colvarNotaProposta2PPositiva.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta2PPositiva)
				
				Dim colvarNotaProposta3P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta3P.ColumnName = "NotaProposta3P"
				colvarNotaProposta3P.DataType = DbType.AnsiString
				colvarNotaProposta3P.MaxLength = 50
				colvarNotaProposta3P.AutoIncrement = false
				colvarNotaProposta3P.IsNullable = true
				colvarNotaProposta3P.IsPrimaryKey = false
				colvarNotaProposta3P.IsForeignKey = false
				colvarNotaProposta3P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta3P)
				
				Dim colvarNotaProposta3PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta3PDescricao.ColumnName = "NotaProposta3PDescricao"
				colvarNotaProposta3PDescricao.DataType = DbType.AnsiString
				colvarNotaProposta3PDescricao.MaxLength = 250
				colvarNotaProposta3PDescricao.AutoIncrement = false
				colvarNotaProposta3PDescricao.IsNullable = true
				colvarNotaProposta3PDescricao.IsPrimaryKey = false
				colvarNotaProposta3PDescricao.IsForeignKey = false
				colvarNotaProposta3PDescricao.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta3PDescricao)
				
				Dim colvarNotaProposta3PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta3PPositiva.ColumnName = "NotaProposta3PPositiva"
				colvarNotaProposta3PPositiva.DataType = DbType.Boolean
				colvarNotaProposta3PPositiva.MaxLength = 0
				colvarNotaProposta3PPositiva.AutoIncrement = false
				colvarNotaProposta3PPositiva.IsNullable = true
				colvarNotaProposta3PPositiva.IsPrimaryKey = false
				colvarNotaProposta3PPositiva.IsForeignKey = false
				colvarNotaProposta3PPositiva.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta3PPositiva)
				
				' Positions 36 to 38 are one 255-character text column per suffix.
				Dim colvarNotaCriterios1P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaCriterios1P.ColumnName = "NotaCriterios1P"
				colvarNotaCriterios1P.DataType = DbType.AnsiString
				colvarNotaCriterios1P.MaxLength = 255
				colvarNotaCriterios1P.AutoIncrement = false
				colvarNotaCriterios1P.IsNullable = true
				colvarNotaCriterios1P.IsPrimaryKey = false
				colvarNotaCriterios1P.IsForeignKey = false
				colvarNotaCriterios1P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaCriterios1P)
				
				Dim colvarNotaCriterios2P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaCriterios2P.ColumnName = "NotaCriterios2P"
				colvarNotaCriterios2P.DataType = DbType.AnsiString
				colvarNotaCriterios2P.MaxLength = 255
				colvarNotaCriterios2P.AutoIncrement = false
				colvarNotaCriterios2P.IsNullable = true
				colvarNotaCriterios2P.IsPrimaryKey = false
				colvarNotaCriterios2P.IsForeignKey = false
				colvarNotaCriterios2P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaCriterios2P)
				
				Dim colvarNotaCriterios3P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaCriterios3P.ColumnName = "NotaCriterios3P"
				colvarNotaCriterios3P.DataType = DbType.AnsiString
				colvarNotaCriterios3P.MaxLength = 255
				colvarNotaCriterios3P.AutoIncrement = false
				colvarNotaCriterios3P.IsNullable = true
				colvarNotaCriterios3P.IsPrimaryKey = false
				colvarNotaCriterios3P.IsForeignKey = false
				colvarNotaCriterios3P.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaCriterios3P)
				
				' Positions 39 to 41 repeat the NotaCriterios columns with the Raschunho suffix
				' and a much larger declared length of 8000.
				Dim colvarNotaCriterios1PRaschunho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaCriterios1PRaschunho.ColumnName = "NotaCriterios1PRaschunho"
				colvarNotaCriterios1PRaschunho.DataType = DbType.AnsiString
				colvarNotaCriterios1PRaschunho.MaxLength = 8000
				colvarNotaCriterios1PRaschunho.AutoIncrement = false
				colvarNotaCriterios1PRaschunho.IsNullable = true
				colvarNotaCriterios1PRaschunho.IsPrimaryKey = false
				colvarNotaCriterios1PRaschunho.IsForeignKey = false
				colvarNotaCriterios1PRaschunho.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaCriterios1PRaschunho)
				
				Dim colvarNotaCriterios2PRaschunho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaCriterios2PRaschunho.ColumnName = "NotaCriterios2PRaschunho"
				colvarNotaCriterios2PRaschunho.DataType = DbType.AnsiString
				colvarNotaCriterios2PRaschunho.MaxLength = 8000
				colvarNotaCriterios2PRaschunho.AutoIncrement = false
				colvarNotaCriterios2PRaschunho.IsNullable = true
				colvarNotaCriterios2PRaschunho.IsPrimaryKey = false
				colvarNotaCriterios2PRaschunho.IsForeignKey = false
				colvarNotaCriterios2PRaschunho.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaCriterios2PRaschunho)
				
				Dim colvarNotaCriterios3PRaschunho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaCriterios3PRaschunho.ColumnName = "NotaCriterios3PRaschunho"
				colvarNotaCriterios3PRaschunho.DataType = DbType.AnsiString
				colvarNotaCriterios3PRaschunho.MaxLength = 8000
				colvarNotaCriterios3PRaschunho.AutoIncrement = false
				colvarNotaCriterios3PRaschunho.IsNullable = true
				colvarNotaCriterios3PRaschunho.IsPrimaryKey = false
				colvarNotaCriterios3PRaschunho.IsForeignKey = false
				colvarNotaCriterios3PRaschunho.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaCriterios3PRaschunho)
				
				' Positions 42 to 47 are 255-character text columns. The three Nota Fantasia
				' columns come first, then the three NotaProposta Fantasia columns.
				Dim colvarNota1PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota1PFantasia.ColumnName = "Nota1PFantasia"
				colvarNota1PFantasia.DataType = DbType.AnsiString
				colvarNota1PFantasia.MaxLength = 255
				colvarNota1PFantasia.AutoIncrement = false
				colvarNota1PFantasia.IsNullable = true
				colvarNota1PFantasia.IsPrimaryKey = false
				colvarNota1PFantasia.IsForeignKey = false
				colvarNota1PFantasia.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota1PFantasia)
				
				Dim colvarNota2PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota2PFantasia.ColumnName = "Nota2PFantasia"
				colvarNota2PFantasia.DataType = DbType.AnsiString
				colvarNota2PFantasia.MaxLength = 255
				colvarNota2PFantasia.AutoIncrement = false
				colvarNota2PFantasia.IsNullable = true
				colvarNota2PFantasia.IsPrimaryKey = false
				colvarNota2PFantasia.IsForeignKey = false
				colvarNota2PFantasia.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota2PFantasia)
				
				Dim colvarNota3PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNota3PFantasia.ColumnName = "Nota3PFantasia"
				colvarNota3PFantasia.DataType = DbType.AnsiString
				colvarNota3PFantasia.MaxLength = 255
				colvarNota3PFantasia.AutoIncrement = false
				colvarNota3PFantasia.IsNullable = true
				colvarNota3PFantasia.IsPrimaryKey = false
				colvarNota3PFantasia.IsForeignKey = false
				colvarNota3PFantasia.IsReadOnly = false
				schemaTable.Columns.Add(colvarNota3PFantasia)
				
				Dim colvarNotaProposta1PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta1PFantasia.ColumnName = "NotaProposta1PFantasia"
				colvarNotaProposta1PFantasia.DataType = DbType.AnsiString
				colvarNotaProposta1PFantasia.MaxLength = 255
				colvarNotaProposta1PFantasia.AutoIncrement = false
				colvarNotaProposta1PFantasia.IsNullable = true
				colvarNotaProposta1PFantasia.IsPrimaryKey = false
				colvarNotaProposta1PFantasia.IsForeignKey = false
				colvarNotaProposta1PFantasia.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta1PFantasia)
				
				Dim colvarNotaProposta2PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta2PFantasia.ColumnName = "NotaProposta2PFantasia"
				colvarNotaProposta2PFantasia.DataType = DbType.AnsiString
				colvarNotaProposta2PFantasia.MaxLength = 255
				colvarNotaProposta2PFantasia.AutoIncrement = false
				colvarNotaProposta2PFantasia.IsNullable = true
				colvarNotaProposta2PFantasia.IsPrimaryKey = false
				colvarNotaProposta2PFantasia.IsForeignKey = false
				colvarNotaProposta2PFantasia.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta2PFantasia)
				
				' Position 47 is the last column added and the highest index any Column property
				' reads. A new column appended after it would take index 48.
				Dim colvarNotaProposta3PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNotaProposta3PFantasia.ColumnName = "NotaProposta3PFantasia"
				colvarNotaProposta3PFantasia.DataType = DbType.AnsiString
				colvarNotaProposta3PFantasia.MaxLength = 255
				colvarNotaProposta3PFantasia.AutoIncrement = false
				colvarNotaProposta3PFantasia.IsNullable = true
				colvarNotaProposta3PFantasia.IsPrimaryKey = false
				colvarNotaProposta3PFantasia.IsForeignKey = false
				colvarNotaProposta3PFantasia.IsReadOnly = false
				schemaTable.Columns.Add(colvarNotaProposta3PFantasia)
				
				' The schema is stored in the shared slot first, which turns off the rebuild guard
				' and the lazy check in Schema. It is then registered with the provider under
				' M_LinhaMatriculaNotas, using the same provider name passed to
				' DataService.GetInstance, so queries built later against that provider can
				' resolve the table by name.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_LinhaMatriculaNotas",schemaTable)
			End If
		End Sub
		
#End Region
		
        #Region "Columns Struct"
        ''' <summary>
        ''' Returns a fresh SubSonic Query over this table. Because it goes through Schema, the
        ''' description is built first, so this works before any instance exists. Each call returns
        ''' a new Query object.
        ''' </summary>
        Public Shared Function CreateQuery() as Query
			Return new Query(Schema)
		End Function
		''' <summary>
		''' Column-name strings used by every property accessor. Each value must equal the
		''' ColumnName set in GetTableSchema, because GetColumnValue and SetColumnValue look columns
		''' up by that string.
		''' </summary>
		Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field. Every other
            ''' member here is Shared, so this field is what lets the structure compile.
            ''' </summary>
            Dim x as integer
			''' <summary>
			''' These are Shared fields, not constants, so their values are set at run time.
			''' Assigning a different string to one of them would send the matching property to
			''' another column, or to none.
			''' </summary>
			Public Shared Pk_LinhaMatriculaNota As String = "PK_LinhaMatriculaNota"
			Public Shared Fk_LinhaMatricula As String = "FK_LinhaMatricula"
			Public Shared Fk_AvaliacaoQuantitativaQualitativa1Periodo As String = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
			Public Shared Fk_Alinea1Periodo As String = "FK_Alinea1Periodo"
			Public Shared Fk_AvaliacaoQuantitativaQualitativa2Periodo As String = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
			Public Shared Fk_Alinea2Periodo As String = "FK_Alinea2Periodo"
			Public Shared Fk_AvaliacaoQuantitativaQualitativa3Periodo As String = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
			Public Shared Fk_Alinea3Periodo As String = "FK_Alinea3Periodo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Sintese1Periodo As String = "Sintese1Periodo"
			Public Shared Fk_PropostaAvaliacao1Periodo As String = "FK_PropostaAvaliacao1Periodo"
			Public Shared Sintese2Periodo As String = "Sintese2Periodo"
			Public Shared Fk_PropostaAvaliacao2Periodo As String = "FK_PropostaAvaliacao2Periodo"
			Public Shared Sintese3Periodo As String = "Sintese3Periodo"
			Public Shared Fk_PropostaAvaliacao3Periodo As String = "FK_PropostaAvaliacao3Periodo"
			Public Shared Nota1P As String = "Nota1P"
			Public Shared Nota1PDescricao As String = "Nota1PDescricao"
			Public Shared Nota1PPositiva As String = "Nota1PPositiva"
			Public Shared Nota2P As String = "Nota2P"
			Public Shared Nota2PDescricao As String = "Nota2PDescricao"
			Public Shared Nota2PPositiva As String = "Nota2PPositiva"
			Public Shared Nota3P As String = "Nota3P"
			Public Shared Nota3PDescricao As String = "Nota3PDescricao"
			Public Shared Nota3PPositiva As String = "Nota3PPositiva"
			Public Shared NotaProposta1P As String = "NotaProposta1P"
			Public Shared NotaProposta1PDescricao As String = "NotaProposta1PDescricao"
			Public Shared NotaProposta1PPositiva As String = "NotaProposta1PPositiva"
			Public Shared NotaProposta2P As String = "NotaProposta2P"
			Public Shared NotaProposta2PDescricao As String = "NotaProposta2PDescricao"
			Public Shared NotaProposta2PPositiva As String = "NotaProposta2PPositiva"
			Public Shared NotaProposta3P As String = "NotaProposta3P"
			Public Shared NotaProposta3PDescricao As String = "NotaProposta3PDescricao"
			Public Shared NotaProposta3PPositiva As String = "NotaProposta3PPositiva"
			Public Shared NotaCriterios1P As String = "NotaCriterios1P"
			Public Shared NotaCriterios2P As String = "NotaCriterios2P"
			Public Shared NotaCriterios3P As String = "NotaCriterios3P"
			Public Shared NotaCriterios1PRaschunho As String = "NotaCriterios1PRaschunho"
			Public Shared NotaCriterios2PRaschunho As String = "NotaCriterios2PRaschunho"
			Public Shared NotaCriterios3PRaschunho As String = "NotaCriterios3PRaschunho"
			Public Shared Nota1PFantasia As String = "Nota1PFantasia"
			Public Shared Nota2PFantasia As String = "Nota2PFantasia"
			Public Shared Nota3PFantasia As String = "Nota3PFantasia"
			Public Shared NotaProposta1PFantasia As String = "NotaProposta1PFantasia"
			Public Shared NotaProposta2PFantasia As String = "NotaProposta2PFantasia"
			Public Shared NotaProposta3PFantasia As String = "NotaProposta3PFantasia"

		End Structure
		#End Region
		#Region "Properties"
		''' <summary>
		''' Primary key value. Unlike the other Integer properties, it reads the column as a plain
		''' Integer with no null fallback, which matches the column being the only non-nullable one.
		''' </summary>
		<XmlAttribute("Pk_LinhaMatriculaNota")> _
		Public Property Pk_LinhaMatriculaNota() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaNota)
			End Get
			Set
				' Setting the key on an unloaded instance is how Update points its save at an
				' existing row.
				SetColumnValue(Columns.Pk_LinhaMatriculaNota, value)
			End Set
		End Property
        

		''' <summary>
		''' Integer view of a nullable column. Reading never fails on null: a null column and a
		''' stored 0 both come back as 0. Code that must tell them apart reads
		''' Fk_LinhaMatriculaHasValue instead.
		''' </summary>
		<XmlAttribute("Fk_LinhaMatricula")> _
		Public Property Fk_LinhaMatricula() As Integer
			Get
				' Read as Nullable(Of Integer) so that a null column can be detected with HasValue
				' before deciding which Integer to return.
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LinhaMatricula)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				' The setter always stores a real Integer and has no way to write null. Only the
				' HasValue property below can clear the column.
				SetColumnValue(Columns.Fk_LinhaMatricula, value)
			End Set
		End Property

      ''' <summary>
      ''' Nullness flag for FK_LinhaMatricula. XmlIgnore keeps it out of XML output, so serialized
      ''' data carries only the Integer attribute, with 0 standing in for null. Reading that XML
      ''' back through the setter stores 0, not null.
      ''' </summary>
      <XmlIgnore>
      Public Property Fk_LinhaMatriculaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LinhaMatricula)
            ' True exactly when the column holds a number, including a stored 0.
            Return result.HasValue()
         End Get
         Set
            ' The current value is read before any write, so that turning the flag on does not
            ' overwrite a number that is already there.
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LinhaMatricula)
            ' False clears the column to null, whatever it held before.
            If Not value Then
               SetColumnValue(Columns.Fk_LinhaMatricula, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               ' True on a null column seeds it with 0, the same value the getter already
               ' reported. Example: the column is null; setting the flag to True stores 0,
               ' Fk_LinhaMatricula still reads 0, and the flag now reads True. If the column
               ' already held 7, setting True leaves 7 untouched.
               SetColumnValue(Columns.Fk_LinhaMatricula, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Same null-to-0 reading as Fk_LinhaMatricula, applied to schema position 2. Its flag
		''' below clears the column on False and seeds 0 on True only when it is empty.
		''' </summary>
		<XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa1Periodo")> _
		Public Property Fk_AvaliacaoQuantitativaQualitativa1Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				' Storing 0 here is not the same as clearing the column. Afterwards the HasValue
				' flag reports True even though the getter's result looks like the null fallback.
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, value)
			End Set
		End Property

      ''' <summary>
      ''' Excluded from XML like every HasValue flag, so a serialized and reloaded object loses the
      ''' difference between null and 0 for this column.
      ''' </summary>
      <XmlIgnore>
      Public Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Nullable integer at position 3 with the same 0 fallback. Insert and Update always write
		''' a number here, so only the flag below can make it null again.
		''' </summary>
		<XmlAttribute("Fk_Alinea1Periodo")> _
		Public Property Fk_Alinea1Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Alinea1Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_Alinea1PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_Alinea1Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_Alinea1Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Position 4. The getter, setter and flag follow the FK_LinhaMatricula pattern exactly,
		''' including the 0 fallback.
		''' </summary>
		<XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa2Periodo")> _
		Public Property Fk_AvaliacaoQuantitativaQualitativa2Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Position 5. It has the same fallback and seeding value of 0, so toggling the flag on a
		''' null column changes only what the flag reports.
		''' </summary>
		<XmlAttribute("Fk_Alinea2Periodo")> _
		Public Property Fk_Alinea2Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Alinea2Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_Alinea2PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_Alinea2Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_Alinea2Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Position 6. A null column and a stored 0 read identically through this getter.
		''' </summary>
		<XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa3Periodo")> _
		Public Property Fk_AvaliacaoQuantitativaQualitativa3Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Position 7, the last of the alternating FK_ columns. It has the same 0 fallback and the
		''' same flag rules.
		''' </summary>
		<XmlAttribute("Fk_Alinea3Periodo")> _
		Public Property Fk_Alinea3Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Alinea3Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_Alinea3PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_Alinea3Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_Alinea3Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' DateTime version of the nullable pattern. A null CreatedOn reads as midnight on 1
		''' January 1900, which is also a value that can really be stored, so CreatedOnHasValue is
		''' the only reliable null test.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not result.HasValue()
                    ' The fallback is built fresh on each read. Comparing the result with
                    ' 1900-01-01 spots a null, but it cannot tell a null apart from a stored
                    ' 1900-01-01.
                    Return new DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property CreatedOnHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
               SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               ' Seeding uses the same 1900-01-01 as the getter's fallback. Turning the flag on
               ' for a null column therefore changes HasValue but not what CreatedOn reads.
               SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
            End If
         End Set
      End Property
		
		''' <summary>
		''' String columns return whatever the base class holds, including Nothing for null. There
		''' is no fallback value and no HasValue partner.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
        

		''' <summary>
		''' Same 1900-01-01 fallback as CreatedOn. Insert and Update take a non-nullable DateTime
		''' for this column, so a caller that passes back what the getter returned writes a real
		''' 1900-01-01 where there was a null.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not result.HasValue()
                    Return new DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property ModifiedOnHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
               SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               ' Seeds the same date the getter already showed, so the visible ModifiedOn value
               ' does not change when the flag turns on.
               SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
            End If
         End Set
      End Property
		
		''' <summary>
		''' Declared with length 250 in the schema. The setter stores the string as given, with no
		''' trimming or length check in this class.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
        

		''' <summary>
		''' Text column with no practical length limit in the schema. Nothing passes through
		''' unchanged on both read and write.
		''' </summary>
		<XmlAttribute("Sintese1Periodo")> _
		Public Property Sintese1Periodo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sintese1Periodo)
			End Get
			Set
				SetColumnValue(Columns.Sintese1Periodo, value)
			End Set
		End Property
        

		''' <summary>
		''' Nullable integer at position 13. It has the usual 0 fallback, and the flag below is the
		''' only way to store null.
		''' </summary>
		<XmlAttribute("Fk_PropostaAvaliacao1Periodo")> _
		Public Property Fk_PropostaAvaliacao1Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao1Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, value)
			End Set
		End Property

      ''' <summary>
      ''' Clear-or-seed flag. False writes null. True on an empty column writes 0, and on a filled
      ''' column it does nothing.
      ''' </summary>
      <XmlIgnore>
      Public Property Fk_PropostaAvaliacao1PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao1Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao1Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Position 14, the second unbounded text column. No fallback value applies.
		''' </summary>
		<XmlAttribute("Sintese2Periodo")> _
		Public Property Sintese2Periodo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sintese2Periodo)
			End Get
			Set
				SetColumnValue(Columns.Sintese2Periodo, value)
			End Set
		End Property
        

		''' <summary>
		''' Position 15. It follows the same integer pattern as Fk_PropostaAvaliacao1Periodo.
		''' </summary>
		<XmlAttribute("Fk_PropostaAvaliacao2Periodo")> _
		Public Property Fk_PropostaAvaliacao2Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao2Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_PropostaAvaliacao2PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao2Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao2Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Position 16. Same text behaviour as the other Sintese properties.
		''' </summary>
		<XmlAttribute("Sintese3Periodo")> _
		Public Property Sintese3Periodo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sintese3Periodo)
			End Get
			Set
				SetColumnValue(Columns.Sintese3Periodo, value)
			End Set
		End Property
        

		''' <summary>
		''' Position 17, the last FK_ integer column. It follows the same pattern, with a 0 fallback
		''' and a HasValue flag.
		''' </summary>
		<XmlAttribute("Fk_PropostaAvaliacao3Periodo")> _
		Public Property Fk_PropostaAvaliacao3Periodo() As Integer
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao3Periodo)
                If Not result.HasValue()
                    Return 0
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Fk_PropostaAvaliacao3PeriodoHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao3Periodo)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PropostaAvaliacao3Periodo)
            If Not value Then
               SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, 0)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Text declared with length 50. Values pass straight through this class, so any length
		''' limit is enforced outside it.
		''' </summary>
		<XmlAttribute("Nota1P")> _
		Public Property Nota1P() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota1P)
			End Get
			Set
				SetColumnValue(Columns.Nota1P, value)
			End Set
		End Property
        

		''' <summary>
		''' Declared with length 250 and read as a plain string, with no fallback.
		''' </summary>
		<XmlAttribute("Nota1PDescricao")> _
		Public Property Nota1PDescricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota1PDescricao)
			End Get
			Set
				SetColumnValue(Columns.Nota1PDescricao, value)
			End Set
		End Property
        

		''' <summary>
		''' A null Nota1PPositiva reads as False. Without the HasValue flag, that cannot be told
		''' apart from a stored False.
		''' </summary>
		<XmlAttribute("Nota1PPositiva")> _
		Public Property Nota1PPositiva() As Boolean
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva)
                If Not result.HasValue()
                    ' False is the Boolean counterpart of the 0 and 1900-01-01 fallbacks used by
                    ' the other nullable properties.
                    Return False
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Nota1PPositiva, value)
			End Set
		End Property

      ''' <summary>
      ''' The flag lets callers keep three states, null, False and True, behind a property that can
      ''' only show two.
      ''' </summary>
      <XmlIgnore>
      Public Property Nota1PPositivaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva)
            If Not value Then
               SetColumnValue(Columns.Nota1PPositiva, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               ' Seeds False, which matches the getter's fallback, so turning the flag on changes
               ' only the stored nullness.
               SetColumnValue(Columns.Nota1PPositiva, False)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Second-suffix text value. It behaves the same as Nota1P.
		''' </summary>
		<XmlAttribute("Nota2P")> _
		Public Property Nota2P() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota2P)
			End Get
			Set
				SetColumnValue(Columns.Nota2P, value)
			End Set
		End Property
        

		<XmlAttribute("Nota2PDescricao")> _
		Public Property Nota2PDescricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota2PDescricao)
			End Get
			Set
				SetColumnValue(Columns.Nota2PDescricao, value)
			End Set
		End Property
        

		''' <summary>
		''' The Boolean for the second suffix reads False on null, as Nota1PPositiva does.
		''' </summary>
		<XmlAttribute("Nota2PPositiva")> _
		Public Property Nota2PPositiva() As Boolean
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva)
                If Not result.HasValue()
                    Return False
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Nota2PPositiva, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Nota2PPositivaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva)
            If Not value Then
               SetColumnValue(Columns.Nota2PPositiva, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Nota2PPositiva, False)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Third-suffix text value, declared with length 50.
		''' </summary>
		<XmlAttribute("Nota3P")> _
		Public Property Nota3P() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota3P)
			End Get
			Set
				SetColumnValue(Columns.Nota3P, value)
			End Set
		End Property
        

		<XmlAttribute("Nota3PDescricao")> _
		Public Property Nota3PDescricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota3PDescricao)
			End Get
			Set
				SetColumnValue(Columns.Nota3PDescricao, value)
			End Set
		End Property
        

		''' <summary>
		''' The Boolean for the third suffix follows the same null-to-False rule and has the same
		''' flag.
		''' </summary>
		<XmlAttribute("Nota3PPositiva")> _
		Public Property Nota3PPositiva() As Boolean
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva)
                If Not result.HasValue()
                    Return False
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Nota3PPositiva, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property Nota3PPositivaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva)
            If Not value Then
               SetColumnValue(Columns.Nota3PPositiva, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.Nota3PPositiva, False)
            End If
         End Set
      End Property
		
		''' <summary>
		''' First NotaProposta text value, at position 27. The same pass-through string behaviour
		''' applies.
		''' </summary>
		<XmlAttribute("NotaProposta1P")> _
		Public Property NotaProposta1P() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta1P)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta1P, value)
			End Set
		End Property
        

		<XmlAttribute("NotaProposta1PDescricao")> _
		Public Property NotaProposta1PDescricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta1PDescricao)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta1PDescricao, value)
			End Set
		End Property
        

		''' <summary>
		''' Nullable Boolean at position 29. It reads False on null, and the flag below sets or
		''' clears nullness.
		''' </summary>
		<XmlAttribute("NotaProposta1PPositiva")> _
		Public Property NotaProposta1PPositiva() As Boolean
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta1PPositiva)
                If Not result.HasValue()
                    Return False
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.NotaProposta1PPositiva, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property NotaProposta1PPositivaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta1PPositiva)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta1PPositiva)
            If Not value Then
               SetColumnValue(Columns.NotaProposta1PPositiva, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.NotaProposta1PPositiva, False)
            End If
         End Set
      End Property
		
		<XmlAttribute("NotaProposta2P")> _
		Public Property NotaProposta2P() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta2P)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta2P, value)
			End Set
		End Property
        

		<XmlAttribute("NotaProposta2PDescricao")> _
		Public Property NotaProposta2PDescricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta2PDescricao)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta2PDescricao, value)
			End Set
		End Property
        

		''' <summary>
		''' Position 32. It has the same False fallback and the same seeding rule.
		''' </summary>
		<XmlAttribute("NotaProposta2PPositiva")> _
		Public Property NotaProposta2PPositiva() As Boolean
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta2PPositiva)
                If Not result.HasValue()
                    Return False
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.NotaProposta2PPositiva, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property NotaProposta2PPositivaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta2PPositiva)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta2PPositiva)
            If Not value Then
               SetColumnValue(Columns.NotaProposta2PPositiva, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.NotaProposta2PPositiva, False)
            End If
         End Set
      End Property
		
		<XmlAttribute("NotaProposta3P")> _
		Public Property NotaProposta3P() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta3P)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta3P, value)
			End Set
		End Property
        

		<XmlAttribute("NotaProposta3PDescricao")> _
		Public Property NotaProposta3PDescricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta3PDescricao)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta3PDescricao, value)
			End Set
		End Property
        

		''' <summary>
		''' Position 35, the last Boolean column in the table.
		''' </summary>
		<XmlAttribute("NotaProposta3PPositiva")> _
		Public Property NotaProposta3PPositiva() As Boolean
			Get
				Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta3PPositiva)
                If Not result.HasValue()
                    Return False
                Else
                    Return result.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.NotaProposta3PPositiva, value)
			End Set
		End Property

      <XmlIgnore>
      Public Property NotaProposta3PPositivaHasValue() As Boolean
         Get
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta3PPositiva)
            Return result.HasValue()
         End Get
         Set
            Dim currentValue = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaProposta3PPositiva)
            If Not value Then
               SetColumnValue(Columns.NotaProposta3PPositiva, Nothing)
            ElseIf value And Not currentValue.HasValue Then
               SetColumnValue(Columns.NotaProposta3PPositiva, False)
            End If
         End Set
      End Property
		
		''' <summary>
		''' Text declared with length 255, at position 36. No null handling is done here.
		''' </summary>
		<XmlAttribute("NotaCriterios1P")> _
		Public Property NotaCriterios1P() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaCriterios1P)
			End Get
			Set
				SetColumnValue(Columns.NotaCriterios1P, value)
			End Set
		End Property
        

		<XmlAttribute("NotaCriterios2P")> _
		Public Property NotaCriterios2P() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaCriterios2P)
			End Get
			Set
				SetColumnValue(Columns.NotaCriterios2P, value)
			End Set
		End Property
        

		<XmlAttribute("NotaCriterios3P")> _
		Public Property NotaCriterios3P() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaCriterios3P)
			End Get
			Set
				SetColumnValue(Columns.NotaCriterios3P, value)
			End Set
		End Property
        

		''' <summary>
		''' Text declared with length 8000, at position 39. It passes through unchanged.
		''' </summary>
		<XmlAttribute("NotaCriterios1PRaschunho")> _
		Public Property NotaCriterios1PRaschunho() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaCriterios1PRaschunho)
			End Get
			Set
				SetColumnValue(Columns.NotaCriterios1PRaschunho, value)
			End Set
		End Property
        

		<XmlAttribute("NotaCriterios2PRaschunho")> _
		Public Property NotaCriterios2PRaschunho() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaCriterios2PRaschunho)
			End Get
			Set
				SetColumnValue(Columns.NotaCriterios2PRaschunho, value)
			End Set
		End Property
        

		<XmlAttribute("NotaCriterios3PRaschunho")> _
		Public Property NotaCriterios3PRaschunho() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaCriterios3PRaschunho)
			End Get
			Set
				SetColumnValue(Columns.NotaCriterios3PRaschunho, value)
			End Set
		End Property
        

		''' <summary>
		''' Text declared with length 255, at position 42.
		''' </summary>
		<XmlAttribute("Nota1PFantasia")> _
		Public Property Nota1PFantasia() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota1PFantasia)
			End Get
			Set
				SetColumnValue(Columns.Nota1PFantasia, value)
			End Set
		End Property
        

		<XmlAttribute("Nota2PFantasia")> _
		Public Property Nota2PFantasia() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota2PFantasia)
			End Get
			Set
				SetColumnValue(Columns.Nota2PFantasia, value)
			End Set
		End Property
        

		<XmlAttribute("Nota3PFantasia")> _
		Public Property Nota3PFantasia() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota3PFantasia)
			End Get
			Set
				SetColumnValue(Columns.Nota3PFantasia, value)
			End Set
		End Property
        

		<XmlAttribute("NotaProposta1PFantasia")> _
		Public Property NotaProposta1PFantasia() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta1PFantasia)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta1PFantasia, value)
			End Set
		End Property
        

		<XmlAttribute("NotaProposta2PFantasia")> _
		Public Property NotaProposta2PFantasia() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta2PFantasia)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta2PFantasia, value)
			End Set
		End Property
        

		''' <summary>
		''' The last column, at position 47. Its name string comes from the Columns structure like
		''' every other property here.
		''' </summary>
		<XmlAttribute("NotaProposta3PFantasia")> _
		Public Property NotaProposta3PFantasia() As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaProposta3PFantasia)
			End Get
			Set
				SetColumnValue(Columns.NotaProposta3PFantasia, value)
			End Set
		End Property
        
		#End Region
		#Region "Column Properties"
			
		''' <summary>
		''' Returns the Column object by its position in the schema's collection, not by name. Index
		''' 0 depends on the key being the first column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_LinhaMatriculaNotaColumn() As TableSchema.TableColumn
			Get
				' Reading Schema builds the table description on first use, so these shared
				' properties work without an instance.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_LinhaMatriculaColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_LinhaMatricula only because it was the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_Alinea1PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_Alinea2PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_Alinea3PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 8 is CreatedOn only because eight columns were added before it. Adding a
				' column earlier in GetTableSchema would make this property return the wrong
				' column.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sintese1PeriodoColumn() As TableSchema.TableColumn
			Get
				' Index 12 matches Sintese1Periodo, the first of the interleaved text and integer
				' columns.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PropostaAvaliacao1PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sintese2PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PropostaAvaliacao2PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sintese3PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PropostaAvaliacao3PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota1PColumn() As TableSchema.TableColumn
			Get
				' Index 18 starts the Nota triples. Each suffix adds three to the index, so Nota2P
				' is at 21 and Nota3P at 24.
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota1PDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota1PPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota2PDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota2PPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota3PDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota3PPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta1PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta1PDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta1PPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta2PDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta2PPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(33)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta3PDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(34)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta3PPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(35)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaCriterios1PColumn() As TableSchema.TableColumn
			Get
				' Index 36. The NotaCriterios columns follow the last NotaProposta Boolean at 35.
				Return Schema.Columns(36)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaCriterios2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(37)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaCriterios3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(38)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaCriterios1PRaschunhoColumn() As TableSchema.TableColumn
			Get
				' Index 39 starts the three Raschunho columns, at 39, 40 and 41.
				Return Schema.Columns(39)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaCriterios2PRaschunhoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(40)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaCriterios3PRaschunhoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(41)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota1PFantasiaColumn() As TableSchema.TableColumn
			Get
				' Index 42 starts the six Fantasia columns, which run through 47.
				Return Schema.Columns(42)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota2PFantasiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(43)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nota3PFantasiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(44)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta1PFantasiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(45)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta2PFantasiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(46)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaProposta3PFantasiaColumn() As TableSchema.TableColumn
			Get
				' Index 47 is the highest position read, matching the 48 columns added in
				' GetTableSchema.
				Return Schema.Columns(47)
			End Get
		End Property
		
		#End Region	
		
		#Region "Shared Methods"
		
        #Region "Insert"
		
        ''' <summary>
        ''' Creates and saves one new row from 47 arguments, one per column except the
        ''' auto-increment key. The integer, DateTime and Boolean parameters are not nullable, so
        ''' each of those columns receives a value. To leave one null, build an instance, clear its
        ''' HasValue flag and save it directly instead.
        ''' </summary>
        Public Shared Sub Insert(varFk_LinhaMatricula As Integer,varFk_AvaliacaoQuantitativaQualitativa1Periodo As Integer,varFk_Alinea1Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa2Periodo As Integer,varFk_Alinea2Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa3Periodo As Integer,varFk_Alinea3Periodo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varSintese1Periodo As String,varFk_PropostaAvaliacao1Periodo As Integer,varSintese2Periodo As String,varFk_PropostaAvaliacao2Periodo As Integer,varSintese3Periodo As String,varFk_PropostaAvaliacao3Periodo As Integer,varNota1P As String,varNota1PDescricao As String,varNota1PPositiva As Boolean,varNota2P As String,varNota2PDescricao As String,varNota2PPositiva As Boolean,varNota3P As String,varNota3PDescricao As String,varNota3PPositiva As Boolean,varNotaProposta1P As String,varNotaProposta1PDescricao As String,varNotaProposta1PPositiva As Boolean,varNotaProposta2P As String,varNotaProposta2PDescricao As String,varNotaProposta2PPositiva As Boolean,varNotaProposta3P As String,varNotaProposta3PDescricao As String,varNotaProposta3PPositiva As Boolean,varNotaCriterios1P As String,varNotaCriterios2P As String,varNotaCriterios3P As String,varNotaCriterios1PRaschunho As String,varNotaCriterios2PRaschunho As String,varNotaCriterios3PRaschunho As String,varNota1PFantasia As String,varNota2PFantasia As String,varNota3PFantasia As String,varNotaProposta1PFantasia As String,varNotaProposta2PFantasia As String,varNotaProposta3PFantasia As String)
			' The parameterless constructor applies defaults and marks the object new, so the Save
			' below inserts.
			Dim item As New LinhaMatriculaNota()
			
			' Each assignment goes through the property setter, so a 0 argument is stored as 0,
			' not null. Example: Insert(12, 0, ...) leaves
			' FK_AvaliacaoQuantitativaQualitativa1Periodo at 0, with its HasValue flag reading
			' True.
			item.Fk_LinhaMatricula = varFk_LinhaMatricula
			
			item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo
			
			item.Fk_Alinea1Periodo = varFk_Alinea1Periodo
			
			item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo
			
			item.Fk_Alinea2Periodo = varFk_Alinea2Periodo
			
			item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo
			
			item.Fk_Alinea3Periodo = varFk_Alinea3Periodo
			
			' CreatedOn and ModifiedOn come from the caller here. Passing the 1900-01-01 fallback
			' stores that date as a real value.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Sintese1Periodo = varSintese1Periodo
			
			item.Fk_PropostaAvaliacao1Periodo = varFk_PropostaAvaliacao1Periodo
			
			item.Sintese2Periodo = varSintese2Periodo
			
			item.Fk_PropostaAvaliacao2Periodo = varFk_PropostaAvaliacao2Periodo
			
			item.Sintese3Periodo = varSintese3Periodo
			
			item.Fk_PropostaAvaliacao3Periodo = varFk_PropostaAvaliacao3Periodo
			
			item.Nota1P = varNota1P
			
			item.Nota1PDescricao = varNota1PDescricao
			
			' The Boolean arguments are stored as given, so False is written as a stored False and
			' not as null.
			item.Nota1PPositiva = varNota1PPositiva
			
			item.Nota2P = varNota2P
			
			item.Nota2PDescricao = varNota2PDescricao
			
			item.Nota2PPositiva = varNota2PPositiva
			
			item.Nota3P = varNota3P
			
			item.Nota3PDescricao = varNota3PDescricao
			
			item.Nota3PPositiva = varNota3PPositiva
			
			item.NotaProposta1P = varNotaProposta1P
			
			item.NotaProposta1PDescricao = varNotaProposta1PDescricao
			
			item.NotaProposta1PPositiva = varNotaProposta1PPositiva
			
			item.NotaProposta2P = varNotaProposta2P
			
			item.NotaProposta2PDescricao = varNotaProposta2PDescricao
			
			item.NotaProposta2PPositiva = varNotaProposta2PPositiva
			
			item.NotaProposta3P = varNotaProposta3P
			
			item.NotaProposta3PDescricao = varNotaProposta3PDescricao
			
			item.NotaProposta3PPositiva = varNotaProposta3PPositiva
			
			item.NotaCriterios1P = varNotaCriterios1P
			
			item.NotaCriterios2P = varNotaCriterios2P
			
			item.NotaCriterios3P = varNotaCriterios3P
			
			item.NotaCriterios1PRaschunho = varNotaCriterios1PRaschunho
			
			item.NotaCriterios2PRaschunho = varNotaCriterios2PRaschunho
			
			item.NotaCriterios3PRaschunho = varNotaCriterios3PRaschunho
			
			item.Nota1PFantasia = varNota1PFantasia
			
			item.Nota2PFantasia = varNota2PFantasia
			
			item.Nota3PFantasia = varNota3PFantasia
			
			item.NotaProposta1PFantasia = varNotaProposta1PFantasia
			
			item.NotaProposta2PFantasia = varNotaProposta2PFantasia
			
			item.NotaProposta3PFantasia = varNotaProposta3PFantasia
			
		    ' Chooses the user name handed to Save. Inside a web request it is the request user's
		    ' identity name. Otherwise it is the name on the current thread's principal, which
		    ' covers code that runs outside a request.
		    If HttpContext.Current IsNot Nothing Then
			    ' Both branches call the same Save overload, so the only difference between them
			    ' is where the name comes from.
			    item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
        #End Region
        
        #Region "Update"
			
		''' <summary>
		''' Writes 47 column values to the existing row identified by varPk_LinhaMatriculaNota.
		''' Nothing is read first: the object is built from the arguments alone, so the saved values
		''' come entirely from the caller. To change one field, pass the current values of all the
		''' others.
		''' </summary>
		Public Shared Sub Update(varPk_LinhaMatriculaNota As Integer, varFk_LinhaMatricula As Integer,varFk_AvaliacaoQuantitativaQualitativa1Periodo As Integer,varFk_Alinea1Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa2Periodo As Integer,varFk_Alinea2Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa3Periodo As Integer,varFk_Alinea3Periodo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varSintese1Periodo As String,varFk_PropostaAvaliacao1Periodo As Integer,varSintese2Periodo As String,varFk_PropostaAvaliacao2Periodo As Integer,varSintese3Periodo As String,varFk_PropostaAvaliacao3Periodo As Integer,varNota1P As String,varNota1PDescricao As String,varNota1PPositiva As Boolean,varNota2P As String,varNota2PDescricao As String,varNota2PPositiva As Boolean,varNota3P As String,varNota3PDescricao As String,varNota3PPositiva As Boolean,varNotaProposta1P As String,varNotaProposta1PDescricao As String,varNotaProposta1PPositiva As Boolean,varNotaProposta2P As String,varNotaProposta2PDescricao As String,varNotaProposta2PPositiva As Boolean,varNotaProposta3P As String,varNotaProposta3PDescricao As String,varNotaProposta3PPositiva As Boolean,varNotaCriterios1P As String,varNotaCriterios2P As String,varNotaCriterios3P As String,varNotaCriterios1PRaschunho As String,varNotaCriterios2PRaschunho As String,varNotaCriterios3PRaschunho As String,varNota1PFantasia As String,varNota2PFantasia As String,varNota3PFantasia As String,varNotaProposta1PFantasia As String,varNotaProposta2PFantasia As String,varNotaProposta3PFantasia As String)
			' Starts out as a new object through the parameterless constructor. IsNew is corrected
			' below before saving.
			Dim item As New LinhaMatriculaNota()
			
				' The key tells the save which row to update. This method does not check whether a
				' row with that key exists.
				item.Pk_LinhaMatriculaNota = varPk_LinhaMatriculaNota
			
				item.Fk_LinhaMatricula = varFk_LinhaMatricula
			
				item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo
			
				item.Fk_Alinea1Periodo = varFk_Alinea1Periodo
			
				item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo
			
				item.Fk_Alinea2Periodo = varFk_Alinea2Periodo
			
				item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo
			
				item.Fk_Alinea3Periodo = varFk_Alinea3Periodo
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.Sintese1Periodo = varSintese1Periodo
			
				item.Fk_PropostaAvaliacao1Periodo = varFk_PropostaAvaliacao1Periodo
			
				item.Sintese2Periodo = varSintese2Periodo
			
				item.Fk_PropostaAvaliacao2Periodo = varFk_PropostaAvaliacao2Periodo
			
				item.Sintese3Periodo = varSintese3Periodo
			
				item.Fk_PropostaAvaliacao3Periodo = varFk_PropostaAvaliacao3Periodo
			
				item.Nota1P = varNota1P
			
				item.Nota1PDescricao = varNota1PDescricao
			
				item.Nota1PPositiva = varNota1PPositiva
			
				item.Nota2P = varNota2P
			
				item.Nota2PDescricao = varNota2PDescricao
			
				item.Nota2PPositiva = varNota2PPositiva
			
				item.Nota3P = varNota3P
			
				item.Nota3PDescricao = varNota3PDescricao
			
				item.Nota3PPositiva = varNota3PPositiva
			
				item.NotaProposta1P = varNotaProposta1P
			
				item.NotaProposta1PDescricao = varNotaProposta1PDescricao
			
				item.NotaProposta1PPositiva = varNotaProposta1PPositiva
			
				item.NotaProposta2P = varNotaProposta2P
			
				item.NotaProposta2PDescricao = varNotaProposta2PDescricao
			
				item.NotaProposta2PPositiva = varNotaProposta2PPositiva
			
				item.NotaProposta3P = varNotaProposta3P
			
				item.NotaProposta3PDescricao = varNotaProposta3PDescricao
			
				item.NotaProposta3PPositiva = varNotaProposta3PPositiva
			
				item.NotaCriterios1P = varNotaCriterios1P
			
				item.NotaCriterios2P = varNotaCriterios2P
			
				item.NotaCriterios3P = varNotaCriterios3P
			
				item.NotaCriterios1PRaschunho = varNotaCriterios1PRaschunho
			
				item.NotaCriterios2PRaschunho = varNotaCriterios2PRaschunho
			
				item.NotaCriterios3PRaschunho = varNotaCriterios3PRaschunho
			
				item.Nota1PFantasia = varNota1PFantasia
			
				item.Nota2PFantasia = varNota2PFantasia
			
				item.Nota3PFantasia = varNota3PFantasia
			
				item.NotaProposta1PFantasia = varNotaProposta1PFantasia
			
				item.NotaProposta2PFantasia = varNotaProposta2PFantasia
			
				item.NotaProposta3PFantasia = varNotaProposta3PFantasia
			
				' Switches the object from insert to update, so Save targets the row with the key
				' set above. Without this line the same call would take the insert path used by
				' Insert.
				item.IsNew = false
				' Same user-name choice as Insert: the request user when a web request is active,
				' otherwise the thread principal.
				If HttpContext.Current IsNot Nothing Then
			        item.Save(HttpContext.Current.User.Identity.Name)
                Else
                    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
                End If
		End Sub
		
        #End Region
    	
		#End Region
	End Class
End Namespace
