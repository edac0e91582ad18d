' Maps one row of the D_Habilitacoes3Ciclo table, reached through the
' SubSonicProviderIdentificacao provider, onto a SubSonic ActiveRecord class. A shared schema
' describes the thirty columns and is built lazily; the constructors, CreateQuery and the typed
' column accessors all go through it, so it exists before any load, query or save. Typed
' properties read and write column values by name through the Columns structure. HasValue
' companions expose the database nulls that the value-type getters hide. The shared Insert and
' Update methods fill a fresh instance from their arguments and save it under the name of the
' current web or thread user.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
'''<summary>
''' Habilitacoes3Ciclo class.
'''</summary>
<Serializable()> _
Public Class Habilitacoes3Ciclo
    Inherits ActiveRecord(Of Habilitacoes3Ciclo)
#Region ".ctors and Default Settings"
    
	''' <summary>
	''' Creates an unsaved record. The schema is ensured first, so the defaults and the new-record
	''' flag apply to a known column set. Schema defaults are then applied and the instance is
	''' marked new, so a later Save inserts rather than updates.
	''' </summary>
	Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
	
	''' <summary>
	''' Lets the caller choose how defaults are applied. True calls ForceDefaults; False applies no
	''' defaults at all and leaves the columns unset. Unlike the parameterless constructor, this one
	''' never calls SetDefaults. In both cases the record is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
	''' <summary>
	''' Gives the constructors one shared defaults step; it only forwards to the base SetDefaults.
	''' </summary>
	Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
	
	''' <summary>
	''' Loads an existing row. The schema and defaults come first, then the key is handed to
	''' LoadByKey. MarkNew is not called here, so the new-or-existing state is left to the base
	''' loader. Example: New Habilitacoes3Ciclo(5) asks for the row whose PK_Habilitacoes3Ciclo is
	''' 5.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
	 
	''' <summary>
	''' Works like the key constructor but loads by any column. Pass a name from the Columns
	''' structure, such as Columns.Fk_Aluno, so the string matches the schema spelling "FK_Aluno".
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' The constructors and the Schema property call this to make sure the shared schema exists. It
    ''' has no effect on the instance. Once the schema is built, repeated calls return straight away
    ''' through the guard in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
#Region "Schema and Query Accessor"
	''' <summary>
	''' The shared table description used by queries and the typed column accessors. The first read
	''' builds it if BaseSchema is still empty; later reads return the same object.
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
	''' Builds the table description: it names the table and owner schema, appends the thirty column
	''' definitions in a fixed order, stores the result in BaseSchema and registers it with the
	''' provider under the table name. The positional accessors in the Typed Columns region depend
	''' on that order.
	''' </summary>
	Private Shared Sub GetTableSchema()
        ' Guard so the columns are defined and registered only while IsSchemaInitialized is False;
        ' without it, every constructor call would rebuild the schema and register it again.
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("D_Habilitacoes3Ciclo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
        ' Starts with an empty collection. Each column is appended with Columns.Add, and its place
        ' in this sequence becomes its index.
        schema.Columns = New TableSchema.TableColumnCollection()
        ' Owner schema name that goes with the table name D_Habilitacoes3Ciclo.
        schema.SchemaName = "dbo"
        'columns
        
		Dim colvarPk_Habilitacoes3Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        ' Index 0 is the auto-increment, non-null integer primary key. Insert never sets it, so
        ' the database supplies the value. Update must pass it to target an existing row.
        colvarPk_Habilitacoes3Ciclo.ColumnName = "PK_Habilitacoes3Ciclo"
        colvarPk_Habilitacoes3Ciclo.DataType = DbType.Int32
        colvarPk_Habilitacoes3Ciclo.MaxLength = 0
        colvarPk_Habilitacoes3Ciclo.AutoIncrement = true
        colvarPk_Habilitacoes3Ciclo.IsNullable = false
        colvarPk_Habilitacoes3Ciclo.IsPrimaryKey = true
        colvarPk_Habilitacoes3Ciclo.IsForeignKey = false
        colvarPk_Habilitacoes3Ciclo.IsReadOnly = false

        
        schema.Columns.Add(colvarPk_Habilitacoes3Ciclo)
		
		' Index 1 is a nullable integer. Although it is named like a foreign key, it is flagged
		' IsForeignKey False here, so the schema itself records no relation to another table.
		Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_Aluno.ColumnName = "FK_Aluno"
        colvarFk_Aluno.DataType = DbType.Int32
        colvarFk_Aluno.MaxLength = 0
        colvarFk_Aluno.AutoIncrement = false
        colvarFk_Aluno.IsNullable = true
        colvarFk_Aluno.IsPrimaryKey = false
        colvarFk_Aluno.IsForeignKey = false
        colvarFk_Aluno.IsReadOnly = false

        
        schema.Columns.Add(colvarFk_Aluno)
		
		' Index 2 has the same shape as FK_Aluno: a nullable Int32 with MaxLength 0, as for every
		' non-text column in this table.
		Dim colvarFk_NivelEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_NivelEscolar.ColumnName = "FK_NivelEscolar"
        colvarFk_NivelEscolar.DataType = DbType.Int32
        colvarFk_NivelEscolar.MaxLength = 0
        colvarFk_NivelEscolar.AutoIncrement = false
        colvarFk_NivelEscolar.IsNullable = true
        colvarFk_NivelEscolar.IsPrimaryKey = false
        colvarFk_NivelEscolar.IsForeignKey = false
        colvarFk_NivelEscolar.IsReadOnly = false

        
        schema.Columns.Add(colvarFk_NivelEscolar)
		
		' Index 3 is a nullable Int32 and is also not flagged as a foreign key.
		Dim colvarFk_Curriculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_Curriculo.ColumnName = "FK_Curriculo"
        colvarFk_Curriculo.DataType = DbType.Int32
        colvarFk_Curriculo.MaxLength = 0
        colvarFk_Curriculo.AutoIncrement = false
        colvarFk_Curriculo.IsNullable = true
        colvarFk_Curriculo.IsPrimaryKey = false
        colvarFk_Curriculo.IsForeignKey = false
        colvarFk_Curriculo.IsReadOnly = false

        
        schema.Columns.Add(colvarFk_Curriculo)
		
		' Index 4 is a nullable AnsiString limited to 255 characters. Like every text column here,
		' it uses the non-Unicode string type.
		Dim colvarNomeCurriculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNomeCurriculo.ColumnName = "NomeCurriculo"
        colvarNomeCurriculo.DataType = DbType.AnsiString
        colvarNomeCurriculo.MaxLength = 255
        colvarNomeCurriculo.AutoIncrement = false
        colvarNomeCurriculo.IsNullable = true
        colvarNomeCurriculo.IsPrimaryKey = false
        colvarNomeCurriculo.IsForeignKey = false
        colvarNomeCurriculo.IsReadOnly = false

        
        schema.Columns.Add(colvarNomeCurriculo)
		
		' Indexes 5 to 10 come in pairs, one pair per year: an Int32 column followed by a text
		' column of at most 50 characters (AnoLect7Ano then AnoLect7AnoTexto, and likewise for 8
		' and 9).
		Dim colvarAnoLect7Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLect7Ano.ColumnName = "AnoLect7Ano"
        colvarAnoLect7Ano.DataType = DbType.Int32
        colvarAnoLect7Ano.MaxLength = 0
        colvarAnoLect7Ano.AutoIncrement = false
        colvarAnoLect7Ano.IsNullable = true
        colvarAnoLect7Ano.IsPrimaryKey = false
        colvarAnoLect7Ano.IsForeignKey = false
        colvarAnoLect7Ano.IsReadOnly = false

        
        schema.Columns.Add(colvarAnoLect7Ano)
		
		' Index 6 is the 50-character text partner of AnoLect7Ano.
		Dim colvarAnoLect7AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLect7AnoTexto.ColumnName = "AnoLect7AnoTexto"
        colvarAnoLect7AnoTexto.DataType = DbType.AnsiString
        colvarAnoLect7AnoTexto.MaxLength = 50
        colvarAnoLect7AnoTexto.AutoIncrement = false
        colvarAnoLect7AnoTexto.IsNullable = true
        colvarAnoLect7AnoTexto.IsPrimaryKey = false
        colvarAnoLect7AnoTexto.IsForeignKey = false
        colvarAnoLect7AnoTexto.IsReadOnly = false

        
        schema.Columns.Add(colvarAnoLect7AnoTexto)
		
		' Index 7 is the Int32 for the second year of the sequence.
		Dim colvarAnoLect8Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLect8Ano.ColumnName = "AnoLect8Ano"
        colvarAnoLect8Ano.DataType = DbType.Int32
        colvarAnoLect8Ano.MaxLength = 0
        colvarAnoLect8Ano.AutoIncrement = false
        colvarAnoLect8Ano.IsNullable = true
        colvarAnoLect8Ano.IsPrimaryKey = false
        colvarAnoLect8Ano.IsForeignKey = false
        colvarAnoLect8Ano.IsReadOnly = false

        
        schema.Columns.Add(colvarAnoLect8Ano)
		
		' Index 8 is the 50-character text partner of AnoLect8Ano.
		Dim colvarAnoLect8AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLect8AnoTexto.ColumnName = "AnoLect8AnoTexto"
        colvarAnoLect8AnoTexto.DataType = DbType.AnsiString
        colvarAnoLect8AnoTexto.MaxLength = 50
        colvarAnoLect8AnoTexto.AutoIncrement = false
        colvarAnoLect8AnoTexto.IsNullable = true
        colvarAnoLect8AnoTexto.IsPrimaryKey = false
        colvarAnoLect8AnoTexto.IsForeignKey = false
        colvarAnoLect8AnoTexto.IsReadOnly = false

        
        schema.Columns.Add(colvarAnoLect8AnoTexto)
		
		' Index 9 is the Int32 for the third year.
		Dim colvarAnoLect9Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLect9Ano.ColumnName = "AnoLect9Ano"
        colvarAnoLect9Ano.DataType = DbType.Int32
        colvarAnoLect9Ano.MaxLength = 0
        colvarAnoLect9Ano.AutoIncrement = false
        colvarAnoLect9Ano.IsNullable = true
        colvarAnoLect9Ano.IsPrimaryKey = false
        colvarAnoLect9Ano.IsForeignKey = false
        colvarAnoLect9Ano.IsReadOnly = false

        
        schema.Columns.Add(colvarAnoLect9Ano)
		
		' Index 10 is the 50-character text partner of AnoLect9Ano.
		Dim colvarAnoLect9AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLect9AnoTexto.ColumnName = "AnoLect9AnoTexto"
        colvarAnoLect9AnoTexto.DataType = DbType.AnsiString
        colvarAnoLect9AnoTexto.MaxLength = 50
        colvarAnoLect9AnoTexto.AutoIncrement = false
        colvarAnoLect9AnoTexto.IsNullable = true
        colvarAnoLect9AnoTexto.IsPrimaryKey = false
        colvarAnoLect9AnoTexto.IsForeignKey = false
        colvarAnoLect9AnoTexto.IsReadOnly = false

        
        schema.Columns.Add(colvarAnoLect9AnoTexto)
		
		' Index 11 is a nullable Boolean. The RegistoManual property turns a null here into False,
		' so use RegistoManualHasValue to tell the two apart.
		Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarRegistoManual.ColumnName = "RegistoManual"
        colvarRegistoManual.DataType = DbType.Boolean
        colvarRegistoManual.MaxLength = 0
        colvarRegistoManual.AutoIncrement = false
        colvarRegistoManual.IsNullable = true
        colvarRegistoManual.IsPrimaryKey = false
        colvarRegistoManual.IsForeignKey = false
        colvarRegistoManual.IsReadOnly = false

        
        schema.Columns.Add(colvarRegistoManual)
		
		' Index 12 is a nullable Double; a null reads back through Media as 0.
		Dim colvarMedia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMedia.ColumnName = "Media"
        colvarMedia.DataType = DbType.Double
        colvarMedia.MaxLength = 0
        colvarMedia.AutoIncrement = false
        colvarMedia.IsNullable = true
        colvarMedia.IsPrimaryKey = false
        colvarMedia.IsForeignKey = false
        colvarMedia.IsReadOnly = false

        
        schema.Columns.Add(colvarMedia)
		
		' Index 13 is a nullable DateTime; the DataDiploma property reports a null as 1 January
		' 1900.
		Dim colvarDataDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDataDiploma.ColumnName = "DataDiploma"
        colvarDataDiploma.DataType = DbType.DateTime
        colvarDataDiploma.MaxLength = 0
        colvarDataDiploma.AutoIncrement = false
        colvarDataDiploma.IsNullable = true
        colvarDataDiploma.IsPrimaryKey = false
        colvarDataDiploma.IsForeignKey = false
        colvarDataDiploma.IsReadOnly = false

        
        schema.Columns.Add(colvarDataDiploma)
		
		' Indexes 14 to 17 are the created and modified audit columns: a DateTime and a
		' 50-character name for each.
		Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = false
        colvarCreatedOn.IsNullable = true
        colvarCreatedOn.IsPrimaryKey = false
        colvarCreatedOn.IsForeignKey = false
        colvarCreatedOn.IsReadOnly = false

        
        schema.Columns.Add(colvarCreatedOn)
		
		' Index 15 is 50-character text and is paired with CreatedOn.
		Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 50
        colvarCreatedBy.AutoIncrement = false
        colvarCreatedBy.IsNullable = true
        colvarCreatedBy.IsPrimaryKey = false
        colvarCreatedBy.IsForeignKey = false
        colvarCreatedBy.IsReadOnly = false

        
        schema.Columns.Add(colvarCreatedBy)
		
		' Index 16 is a nullable DateTime, read as 1 January 1900 when null.
		Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = false
        colvarModifiedOn.IsNullable = true
        colvarModifiedOn.IsPrimaryKey = false
        colvarModifiedOn.IsForeignKey = false
        colvarModifiedOn.IsReadOnly = false

        
        schema.Columns.Add(colvarModifiedOn)
		
		' Index 17 is 50-character text and is paired with ModifiedOn.
		Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 50
        colvarModifiedBy.AutoIncrement = false
        colvarModifiedBy.IsNullable = true
        colvarModifiedBy.IsPrimaryKey = false
        colvarModifiedBy.IsForeignKey = false
        colvarModifiedBy.IsReadOnly = false

        
        schema.Columns.Add(colvarModifiedBy)
		
		' Indexes 18 to 21 are four 255-character text columns.
		Dim colvarLivro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarLivro.ColumnName = "Livro"
        colvarLivro.DataType = DbType.AnsiString
        colvarLivro.MaxLength = 255
        colvarLivro.AutoIncrement = false
        colvarLivro.IsNullable = true
        colvarLivro.IsPrimaryKey = false
        colvarLivro.IsForeignKey = false
        colvarLivro.IsReadOnly = false

        
        schema.Columns.Add(colvarLivro)
		
		' Index 19 is 255-character text.
		Dim colvarFolha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFolha.ColumnName = "Folha"
        colvarFolha.DataType = DbType.AnsiString
        colvarFolha.MaxLength = 255
        colvarFolha.AutoIncrement = false
        colvarFolha.IsNullable = true
        colvarFolha.IsPrimaryKey = false
        colvarFolha.IsForeignKey = false
        colvarFolha.IsReadOnly = false

        
        schema.Columns.Add(colvarFolha)
		
		' Index 20 is 255-character text.
		Dim colvarNumeroDocumentoDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNumeroDocumentoDiploma.ColumnName = "NumeroDocumentoDiploma"
        colvarNumeroDocumentoDiploma.DataType = DbType.AnsiString
        colvarNumeroDocumentoDiploma.MaxLength = 255
        colvarNumeroDocumentoDiploma.AutoIncrement = false
        colvarNumeroDocumentoDiploma.IsNullable = true
        colvarNumeroDocumentoDiploma.IsPrimaryKey = false
        colvarNumeroDocumentoDiploma.IsForeignKey = false
        colvarNumeroDocumentoDiploma.IsReadOnly = false

        
        schema.Columns.Add(colvarNumeroDocumentoDiploma)
		
		' Index 21 is 255-character text.
		Dim colvarCodigoDocumentoDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCodigoDocumentoDiploma.ColumnName = "CodigoDocumentoDiploma"
        colvarCodigoDocumentoDiploma.DataType = DbType.AnsiString
        colvarCodigoDocumentoDiploma.MaxLength = 255
        colvarCodigoDocumentoDiploma.AutoIncrement = false
        colvarCodigoDocumentoDiploma.IsNullable = true
        colvarCodigoDocumentoDiploma.IsPrimaryKey = false
        colvarCodigoDocumentoDiploma.IsForeignKey = false
        colvarCodigoDocumentoDiploma.IsReadOnly = false

        
        schema.Columns.Add(colvarCodigoDocumentoDiploma)
		
		' Index 22 is text limited to 4000 characters, the same limit used for the other
		' PasseJovem and Link columns.
		Dim colvarPasseJovemDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPasseJovemDiploma.ColumnName = "PasseJovemDiploma"
        colvarPasseJovemDiploma.DataType = DbType.AnsiString
        colvarPasseJovemDiploma.MaxLength = 4000
        colvarPasseJovemDiploma.AutoIncrement = false
        colvarPasseJovemDiploma.IsNullable = true
        colvarPasseJovemDiploma.IsPrimaryKey = false
        colvarPasseJovemDiploma.IsForeignKey = false
        colvarPasseJovemDiploma.IsReadOnly = false

        
        schema.Columns.Add(colvarPasseJovemDiploma)
		
		' Index 23 is 255-character text.
		Dim colvarNumeroDocumentoCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNumeroDocumentoCertificado.ColumnName = "NumeroDocumentoCertificado"
        colvarNumeroDocumentoCertificado.DataType = DbType.AnsiString
        colvarNumeroDocumentoCertificado.MaxLength = 255
        colvarNumeroDocumentoCertificado.AutoIncrement = false
        colvarNumeroDocumentoCertificado.IsNullable = true
        colvarNumeroDocumentoCertificado.IsPrimaryKey = false
        colvarNumeroDocumentoCertificado.IsForeignKey = false
        colvarNumeroDocumentoCertificado.IsReadOnly = false

        
        schema.Columns.Add(colvarNumeroDocumentoCertificado)
		
		' Index 24 is 255-character text.
		Dim colvarCodigoDocumentoCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCodigoDocumentoCertificado.ColumnName = "CodigoDocumentoCertificado"
        colvarCodigoDocumentoCertificado.DataType = DbType.AnsiString
        colvarCodigoDocumentoCertificado.MaxLength = 255
        colvarCodigoDocumentoCertificado.AutoIncrement = false
        colvarCodigoDocumentoCertificado.IsNullable = true
        colvarCodigoDocumentoCertificado.IsPrimaryKey = false
        colvarCodigoDocumentoCertificado.IsForeignKey = false
        colvarCodigoDocumentoCertificado.IsReadOnly = false

        
        schema.Columns.Add(colvarCodigoDocumentoCertificado)
		
		' Index 25 is the only column with MaxLength -1 instead of a positive limit; otherwise it
		' is a nullable AnsiString like its neighbours.
		Dim colvarAreaExperienciasDesenvolvidasPIT As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAreaExperienciasDesenvolvidasPIT.ColumnName = "AreaExperienciasDesenvolvidasPIT"
        colvarAreaExperienciasDesenvolvidasPIT.DataType = DbType.AnsiString
        colvarAreaExperienciasDesenvolvidasPIT.MaxLength = -1
        colvarAreaExperienciasDesenvolvidasPIT.AutoIncrement = false
        colvarAreaExperienciasDesenvolvidasPIT.IsNullable = true
        colvarAreaExperienciasDesenvolvidasPIT.IsPrimaryKey = false
        colvarAreaExperienciasDesenvolvidasPIT.IsForeignKey = false
        colvarAreaExperienciasDesenvolvidasPIT.IsReadOnly = false

        
        schema.Columns.Add(colvarAreaExperienciasDesenvolvidasPIT)
		
		' Index 26 is 4000-character text.
		Dim colvarPasseJovemCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPasseJovemCertificado.ColumnName = "PasseJovemCertificado"
        colvarPasseJovemCertificado.DataType = DbType.AnsiString
        colvarPasseJovemCertificado.MaxLength = 4000
        colvarPasseJovemCertificado.AutoIncrement = false
        colvarPasseJovemCertificado.IsNullable = true
        colvarPasseJovemCertificado.IsPrimaryKey = false
        colvarPasseJovemCertificado.IsForeignKey = false
        colvarPasseJovemCertificado.IsReadOnly = false

        
        schema.Columns.Add(colvarPasseJovemCertificado)
		
		' Index 27 is 4000-character text.
		Dim colvarLinkCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarLinkCertificado.ColumnName = "LinkCertificado"
        colvarLinkCertificado.DataType = DbType.AnsiString
        colvarLinkCertificado.MaxLength = 4000
        colvarLinkCertificado.AutoIncrement = false
        colvarLinkCertificado.IsNullable = true
        colvarLinkCertificado.IsPrimaryKey = false
        colvarLinkCertificado.IsForeignKey = false
        colvarLinkCertificado.IsReadOnly = false

        
        schema.Columns.Add(colvarLinkCertificado)
		
		' Index 28 is 4000-character text.
		Dim colvarLinkDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarLinkDiploma.ColumnName = "LinkDiploma"
        colvarLinkDiploma.DataType = DbType.AnsiString
        colvarLinkDiploma.MaxLength = 4000
        colvarLinkDiploma.AutoIncrement = false
        colvarLinkDiploma.IsNullable = true
        colvarLinkDiploma.IsPrimaryKey = false
        colvarLinkDiploma.IsForeignKey = false
        colvarLinkDiploma.IsReadOnly = false

        
        schema.Columns.Add(colvarLinkDiploma)
		
		' Index 29, the last column, is a nullable Boolean that reads as False when null.
		Dim colvarCertificadoDiplomaDL54 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCertificadoDiplomaDL54.ColumnName = "CertificadoDiplomaDL54"
        colvarCertificadoDiplomaDL54.DataType = DbType.Boolean
        colvarCertificadoDiplomaDL54.MaxLength = 0
        colvarCertificadoDiplomaDL54.AutoIncrement = false
        colvarCertificadoDiplomaDL54.IsNullable = true
        colvarCertificadoDiplomaDL54.IsPrimaryKey = false
        colvarCertificadoDiplomaDL54.IsForeignKey = false
        colvarCertificadoDiplomaDL54.IsReadOnly = false

        
        ' After this final Add the schema holds thirty columns. It is then stored in BaseSchema,
        ' which the Schema property checks, and registered with the provider so the table can be
        ' queried by name.
        schema.Columns.Add(colvarCertificadoDiplomaDL54)
		
		
        'save our table
        BaseSchema = schema
        ' add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacoes3Ciclo", schema)
        End If
	End Sub
#End Region
#Region "Query Accessor"
	''' <summary>
	''' Returns a query over this table. Reading Schema builds the table description first if
	''' needed, so this works before any instance exists.
	''' </summary>
	Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
  
    ''' <summary>
    ''' Read as a plain Integer without a Nullable wrapper, unlike the other numeric columns, and it
    ''' has no HasValue companion. It is serialized as an XML attribute.
    ''' </summary>
    <XmlAttribute("Pk_Habilitacoes3Ciclo")> _
    Public Property Pk_Habilitacoes3Ciclo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacoes3Ciclo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Habilitacoes3Ciclo, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A nullable database column exposed as a plain Integer. The setter always stores a concrete
    ''' number, and the getter folds a null into the Integer default.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' Read as Nullable so a database null can be detected before the conversion to
            ' Integer.
            Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                ' Nothing converted to Integer is 0, so a null FK_Aluno and a stored 0 both read
                ' as 0. Check Fk_AlunoHasValue to tell them apart.
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag, excluded from XML so it is not written as an attribute. Reading it says
    ''' whether FK_Aluno holds a value. Writing False clears the column; writing True fills an empty
    ''' column with 0 and leaves an existing value untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that True can tell whether there is anything to
            ' preserve.
            Dim exisitingVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            ' False always clears the column by storing Nothing, whatever it held.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                ' DirectCast(Nothing, Integer) is 0. Example: if the column is null and True is
                ' set, it now holds 0; if the column holds 42 and True is set, it keeps 42.
                SetColumnValue(Columns.Fk_Aluno, DirectCast(Nothing, Integer))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Follows the Fk_Aluno pattern for FK_NivelEscolar: a null reads as 0, and
    ''' Fk_NivelEscolarHasValue below clears the column or fills it with 0.
    ''' </summary>
    <XmlAttribute("Fk_NivelEscolar")> _
    Public Property Fk_NivelEscolar() As Integer
        Get
            Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEscolar, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_NivelEscolarHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If (Not value) Then
                SetColumnValue(Columns.Fk_NivelEscolar, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.Fk_NivelEscolar, DirectCast(Nothing, Integer))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Follows the same pattern for FK_Curriculo: a null reads as 0, and Fk_CurriculoHasValue
    ''' clears or fills it.
    ''' </summary>
    <XmlAttribute("Fk_Curriculo")> _
    Public Property Fk_Curriculo() As Integer
        Get
            Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curriculo)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Curriculo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_CurriculoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curriculo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curriculo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Curriculo, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.Fk_Curriculo, DirectCast(Nothing, Integer))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' A String can itself hold Nothing, so text columns such as this one get no HasValue
    ''' companion; the getter and setter pass the value straight through.
    ''' </summary>
    <XmlAttribute("NomeCurriculo")> _
    Public Property NomeCurriculo() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeCurriculo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeCurriculo, value)
        End Set
    End Property
      
    ''' <summary>
    ''' The year columns follow the nullable Integer pattern. A null AnoLect7Ano reads as 0, so
    ''' check AnoLect7AnoHasValue before treating 0 as a year.
    ''' </summary>
    <XmlAttribute("AnoLect7Ano")> _
    Public Property AnoLect7Ano() As Integer
        Get
            Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect7Ano)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLect7Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoLect7AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect7Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect7Ano)
            If (Not value) Then
                SetColumnValue(Columns.AnoLect7Ano, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.AnoLect7Ano, DirectCast(Nothing, Integer))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Stored independently of AnoLect7Ano; nothing in this class keeps the number and the text in
    ''' step.
    ''' </summary>
    <XmlAttribute("AnoLect7AnoTexto")> _
    Public Property AnoLect7AnoTexto() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoLect7AnoTexto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoLect7AnoTexto, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Same nullable Integer pattern for AnoLect8Ano: a null reads as 0.
    ''' </summary>
    <XmlAttribute("AnoLect8Ano")> _
    Public Property AnoLect8Ano() As Integer
        Get
            Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect8Ano)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLect8Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoLect8AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect8Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect8Ano)
            If (Not value) Then
                SetColumnValue(Columns.AnoLect8Ano, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.AnoLect8Ano, DirectCast(Nothing, Integer))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text partner of AnoLect8Ano, with no link enforced between the two.
    ''' </summary>
    <XmlAttribute("AnoLect8AnoTexto")> _
    Public Property AnoLect8AnoTexto() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoLect8AnoTexto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoLect8AnoTexto, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Same nullable Integer pattern for AnoLect9Ano: a null reads as 0.
    ''' </summary>
    <XmlAttribute("AnoLect9Ano")> _
    Public Property AnoLect9Ano() As Integer
        Get
            Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect9Ano)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLect9Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoLect9AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect9Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect9Ano)
            If (Not value) Then
                SetColumnValue(Columns.AnoLect9Ano, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.AnoLect9Ano, DirectCast(Nothing, Integer))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text partner of AnoLect9Ano, set and read on its own.
    ''' </summary>
    <XmlAttribute("AnoLect9AnoTexto")> _
    Public Property AnoLect9AnoTexto() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoLect9AnoTexto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoLect9AnoTexto, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A nullable Boolean surfaced as a Boolean: a null reads as False, the same as a stored False.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                ' Nothing converted to Boolean is False.
                Return Nothing
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property
    ''' <summary>
    ''' Writing True on a null RegistoManual stores False, not True, because the fill value is the
    ''' Boolean default. It only makes the column non-null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If (Not value) Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                ' DirectCast(Nothing, Boolean) is False, so the filled column holds False.
                SetColumnValue(Columns.RegistoManual, DirectCast(Nothing, Boolean))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' A nullable Double surfaced as a Double; a null reads as 0.
    ''' </summary>
    <XmlAttribute("Media")> _
    Public Property Media() As Double
        Get
            Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                ' Nothing converted to Double is 0.0.
                Return Nothing
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Media, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion for Media: clearing stores Nothing, and filling an empty column stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Media).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If (Not value) Then
                SetColumnValue(Columns.Media, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                ' The fill value here is the literal 0, while the other numeric companions use
                ' DirectCast(Nothing, ...) for theirs.
                SetColumnValue(Columns.Media, 0)
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' A null DataDiploma reads as 1 January 1900 rather than DateTime's own default of year 1. A
    ''' stored date equal to that marker cannot be told from a null without DataDiplomaHasValue.
    ''' </summary>
    <XmlAttribute("DataDiploma")> _
    Public Property DataDiploma() As DateTime
        Get
            Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                ' The 1900 value is a fixed placeholder shared by every date getter and date
                ' HasValue setter in this class.
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataDiploma, value)
        End Set
    End Property
    ''' <summary>
    ''' Writing True on an empty column stores 1 January 1900, the same marker the getter returns
    ''' for a null. After filling, the getter's output is unchanged while HasValue turns True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataDiplomaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma)
            If (Not value) Then
                SetColumnValue(Columns.DataDiploma, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.DataDiploma, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Same date pattern as DataDiploma: a null reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Filling stores 1 January 1900; clearing stores Nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Plain text column. Insert and Update overwrite it with whatever string they are given.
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
    ''' Same date pattern: a null ModifiedOn reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion for ModifiedOn, using the 1900 fill value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Plain text column, capped at 50 characters by the schema.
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
    ''' Livro, Folha and the document number and code columns below are plain passthroughs to
    ''' 255-character text columns.
    ''' </summary>
    <XmlAttribute("Livro")> _
    Public Property Livro() As String
        Get
            Return GetColumnValue(Of String)(Columns.Livro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Livro, value)
        End Set
    End Property
      
    <XmlAttribute("Folha")> _
    Public Property Folha() As String
        Get
            Return GetColumnValue(Of String)(Columns.Folha)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Folha, value)
        End Set
    End Property
      
    <XmlAttribute("NumeroDocumentoDiploma")> _
    Public Property NumeroDocumentoDiploma() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroDocumentoDiploma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocumentoDiploma, value)
        End Set
    End Property
      
    <XmlAttribute("CodigoDocumentoDiploma")> _
    Public Property CodigoDocumentoDiploma() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoDocumentoDiploma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoDocumentoDiploma, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Passthrough to a 4000-character text column.
    ''' </summary>
    <XmlAttribute("PasseJovemDiploma")> _
    Public Property PasseJovemDiploma() As String
        Get
            Return GetColumnValue(Of String)(Columns.PasseJovemDiploma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.PasseJovemDiploma, value)
        End Set
    End Property
      
    <XmlAttribute("NumeroDocumentoCertificado")> _
    Public Property NumeroDocumentoCertificado() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroDocumentoCertificado)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocumentoCertificado, value)
        End Set
    End Property
      
    <XmlAttribute("CodigoDocumentoCertificado")> _
    Public Property CodigoDocumentoCertificado() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoDocumentoCertificado)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoDocumentoCertificado, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Passthrough to the column whose schema MaxLength is -1.
    ''' </summary>
    <XmlAttribute("AreaExperienciasDesenvolvidasPIT")> _
    Public Property AreaExperienciasDesenvolvidasPIT() As String
        Get
            Return GetColumnValue(Of String)(Columns.AreaExperienciasDesenvolvidasPIT)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AreaExperienciasDesenvolvidasPIT, value)
        End Set
    End Property
      
    <XmlAttribute("PasseJovemCertificado")> _
    Public Property PasseJovemCertificado() As String
        Get
            Return GetColumnValue(Of String)(Columns.PasseJovemCertificado)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.PasseJovemCertificado, value)
        End Set
    End Property
      
    <XmlAttribute("LinkCertificado")> _
    Public Property LinkCertificado() As String
        Get
            Return GetColumnValue(Of String)(Columns.LinkCertificado)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LinkCertificado, value)
        End Set
    End Property
      
    <XmlAttribute("LinkDiploma")> _
    Public Property LinkDiploma() As String
        Get
            Return GetColumnValue(Of String)(Columns.LinkDiploma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LinkDiploma, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A nullable Boolean surfaced as a Boolean; a null reads as False.
    ''' </summary>
    <XmlAttribute("CertificadoDiplomaDL54")> _
    Public Property CertificadoDiplomaDL54() As Boolean
        Get
            Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CertificadoDiplomaDL54)
            If retVal.HasValue Then
                Return retVal.Value
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.CertificadoDiplomaDL54, value)
        End Set
    End Property
    ''' <summary>
    ''' Works like RegistoManualHasValue: filling an empty column stores False, not True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CertificadoDiplomaDL54HasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.CertificadoDiplomaDL54).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim exisitingVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CertificadoDiplomaDL54)
            If (Not value) Then
                SetColumnValue(Columns.CertificadoDiplomaDL54, Nothing)
            ElseIf value And Not exisitingVal.HasValue Then
                SetColumnValue(Columns.CertificadoDiplomaDL54, DirectCast(Nothing, Boolean))
            End If
        End Set
    End Property
      
#End Region

#Region "Inner Classes"
 
#End Region

#Region "Shared Finders"
''' <summary>
''' Inserts a new row from 29 arguments, one per non-key column in schema order. Every numeric,
''' Boolean and date parameter is a value type, so this method cannot leave those columns null;
''' passing 0, False or a date writes that value. The key is not a parameter because the column
''' auto-increments.
''' </summary>
Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_NivelEscolar As Integer, ByVal varFk_Curriculo As Integer, ByVal varNomeCurriculo As String, ByVal varAnoLect7Ano As Integer, ByVal varAnoLect7AnoTexto As String, ByVal varAnoLect8Ano As Integer, ByVal varAnoLect8AnoTexto As String, ByVal varAnoLect9Ano As Integer, ByVal varAnoLect9AnoTexto As String, ByVal varRegistoManual As Boolean, ByVal varMedia As Double, ByVal varDataDiploma As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varLivro As String, ByVal varFolha As String, ByVal varNumeroDocumentoDiploma As String, ByVal varCodigoDocumentoDiploma As String, ByVal varPasseJovemDiploma As String, ByVal varNumeroDocumentoCertificado As String, ByVal varCodigoDocumentoCertificado As String, ByVal varAreaExperienciasDesenvolvidasPIT As String, ByVal varPasseJovemCertificado As String, ByVal varLinkCertificado As String, ByVal varLinkDiploma As String, ByVal varCertificadoDiplomaDL54 As Boolean)
	' The parameterless constructor ensures the schema, applies defaults and marks the instance
	' new, so the Save below inserts.
	Dim item As New Habilitacoes3Ciclo()
	
	' Each assignment goes through the typed property and so through SetColumnValue, using the
	' name from Columns.
	item.Fk_Aluno = varFk_Aluno
	
	item.Fk_NivelEscolar = varFk_NivelEscolar
	
	item.Fk_Curriculo = varFk_Curriculo
	
	item.NomeCurriculo = varNomeCurriculo
	
	item.AnoLect7Ano = varAnoLect7Ano
	
	item.AnoLect7AnoTexto = varAnoLect7AnoTexto
	
	item.AnoLect8Ano = varAnoLect8Ano
	
	item.AnoLect8AnoTexto = varAnoLect8AnoTexto
	
	item.AnoLect9Ano = varAnoLect9Ano
	
	item.AnoLect9AnoTexto = varAnoLect9AnoTexto
	
	item.RegistoManual = varRegistoManual
	
	' Media is stored as given; a 0 argument is written as 0, not as null.
	item.Media = varMedia
	
	' A DateTime argument is always written, so this method offers no way to store a null date.
	item.DataDiploma = varDataDiploma
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.Livro = varLivro
	
	item.Folha = varFolha
	
	item.NumeroDocumentoDiploma = varNumeroDocumentoDiploma
	
	item.CodigoDocumentoDiploma = varCodigoDocumentoDiploma
	
	item.PasseJovemDiploma = varPasseJovemDiploma
	
	item.NumeroDocumentoCertificado = varNumeroDocumentoCertificado
	
	item.CodigoDocumentoCertificado = varCodigoDocumentoCertificado
	
	item.AreaExperienciasDesenvolvidasPIT = varAreaExperienciasDesenvolvidasPIT
	
	item.PasseJovemCertificado = varPasseJovemCertificado
	
	item.LinkCertificado = varLinkCertificado
	
	item.LinkDiploma = varLinkDiploma
	
	item.CertificadoDiplomaDL54 = varCertificadoDiplomaDL54
	
	' Save receives a user name. Inside an ASP.NET request it is the request's user; otherwise it
	' is the principal on the current thread, as in a background job.
	If HttpContext.Current IsNot Nothing Then
	    item.Save(HttpContext.Current.User.Identity.Name)
    Else
        ' Outside a request, the thread principal supplies the name.
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If	
End Sub

    
    
''' <summary>
''' Updates the existing row identified by varPk_Habilitacoes3Ciclo, taking all 30 columns. No
''' current row is loaded first, so every column, CreatedOn and CreatedBy included, is overwritten
''' with the arguments. Callers must pass the existing values for anything they mean to keep.
''' </summary>
Public Shared Sub Update(ByVal varPk_Habilitacoes3Ciclo As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_NivelEscolar As Integer, ByVal varFk_Curriculo As Integer, ByVal varNomeCurriculo As String, ByVal varAnoLect7Ano As Integer, ByVal varAnoLect7AnoTexto As String, ByVal varAnoLect8Ano As Integer, ByVal varAnoLect8AnoTexto As String, ByVal varAnoLect9Ano As Integer, ByVal varAnoLect9AnoTexto As String, ByVal varRegistoManual As Boolean, ByVal varMedia As Double, ByVal varDataDiploma As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varLivro As String, ByVal varFolha As String, ByVal varNumeroDocumentoDiploma As String, ByVal varCodigoDocumentoDiploma As String, ByVal varPasseJovemDiploma As String, ByVal varNumeroDocumentoCertificado As String, ByVal varCodigoDocumentoCertificado As String, ByVal varAreaExperienciasDesenvolvidasPIT As String, ByVal varPasseJovemCertificado As String, ByVal varLinkCertificado As String, ByVal varLinkDiploma As String, ByVal varCertificadoDiplomaDL54 As Boolean)
	' Built with the parameterless constructor, so it starts as a new record with defaults; the
	' flag is reversed below.
	Dim item As New Habilitacoes3Ciclo()
	
		' The key selects the row to update and is set like any other column.
		item.Pk_Habilitacoes3Ciclo = varPk_Habilitacoes3Ciclo
	
		' The remaining assignments mirror Insert, in the same order and through the same
		' properties.
		item.Fk_Aluno = varFk_Aluno
	
		item.Fk_NivelEscolar = varFk_NivelEscolar
	
		item.Fk_Curriculo = varFk_Curriculo
	
		item.NomeCurriculo = varNomeCurriculo
	
		item.AnoLect7Ano = varAnoLect7Ano
	
		item.AnoLect7AnoTexto = varAnoLect7AnoTexto
	
		item.AnoLect8Ano = varAnoLect8Ano
	
		item.AnoLect8AnoTexto = varAnoLect8AnoTexto
	
		item.AnoLect9Ano = varAnoLect9Ano
	
		item.AnoLect9AnoTexto = varAnoLect9AnoTexto
	
		item.RegistoManual = varRegistoManual
	
		item.Media = varMedia
	
		item.DataDiploma = varDataDiploma
	
		item.CreatedOn = varCreatedOn
	
		item.CreatedBy = varCreatedBy
	
		item.ModifiedOn = varModifiedOn
	
		item.ModifiedBy = varModifiedBy
	
		item.Livro = varLivro
	
		item.Folha = varFolha
	
		item.NumeroDocumentoDiploma = varNumeroDocumentoDiploma
	
		item.CodigoDocumentoDiploma = varCodigoDocumentoDiploma
	
		item.PasseJovemDiploma = varPasseJovemDiploma
	
		item.NumeroDocumentoCertificado = varNumeroDocumentoCertificado
	
		item.CodigoDocumentoCertificado = varCodigoDocumentoCertificado
	
		item.AreaExperienciasDesenvolvidasPIT = varAreaExperienciasDesenvolvidasPIT
	
		item.PasseJovemCertificado = varPasseJovemCertificado
	
		item.LinkCertificado = varLinkCertificado
	
		item.LinkDiploma = varLinkDiploma
	
		item.CertificadoDiplomaDL54 = varCertificadoDiplomaDL54
	
	' Clearing IsNew makes Save treat the record as existing and issue an update keyed on the
	' primary key. Without this line the instance would be saved as a new row.
	item.IsNew = False
	
	' Makes the same choice of user name as Insert.
	If HttpContext.Current IsNot Nothing Then
	    item.Save(HttpContext.Current.User.Identity.Name)	
    Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)     
    End If
    
End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positional accessors: each returns the schema column at a fixed index. They match their
    ''' names only while GetTableSchema adds the columns in this order. Reading Schema builds the
    ''' schema on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_Habilitacoes3CicloColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added, the primary key.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_Aluno, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_CurriculoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NomeCurriculoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 is AnoLect7Ano. If a column were added earlier in GetTableSchema, this index and
    ''' every later one would shift by one.
    ''' </summary>
    Public Shared ReadOnly Property AnoLect7AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect7AnoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect8AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect8AnoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect9AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect9AnoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' Index 12 is Media, the nullable Double.
    ''' </summary>
    Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DataDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property LivroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property FolhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocumentoDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoDocumentoDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property PasseJovemDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocumentoCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoDocumentoCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    ''' <summary>
    ''' Index 25 is AreaExperienciasDesenvolvidasPIT, the column with MaxLength -1.
    ''' </summary>
    Public Shared ReadOnly Property AreaExperienciasDesenvolvidasPITColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property PasseJovemCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property LinkCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property LinkDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    ''' <summary>
    ''' The last of the thirty accessors; index 29 is the thirtieth column added.
    ''' </summary>
    Public Shared ReadOnly Property CertificadoDiplomaDL54Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names as plain strings, spelled exactly like the schema's ColumnName values (for
    ''' example "PK_Habilitacoes3Ciclo" with a capital PK). Property accessors and LoadByParam
    ''' callers therefore use the database spelling, not the property spelling.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance field or event. This field
        ''' meets that rule and is not read anywhere in this class.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The field name Pk_ differs in case from the stored name; the string, not the field name,
        ''' is what reaches the base class.
        ''' </summary>
        Public Shared Pk_Habilitacoes3Ciclo As String = "PK_Habilitacoes3Ciclo"
        ''' <summary>
        ''' "FK_Aluno" shows the same case difference as the key.
        ''' </summary>
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Fk_NivelEscolar As String = "FK_NivelEscolar"
        Public Shared Fk_Curriculo As String = "FK_Curriculo"
        Public Shared NomeCurriculo As String = "NomeCurriculo"
        Public Shared AnoLect7Ano As String = "AnoLect7Ano"
        Public Shared AnoLect7AnoTexto As String = "AnoLect7AnoTexto"
        Public Shared AnoLect8Ano As String = "AnoLect8Ano"
        Public Shared AnoLect8AnoTexto As String = "AnoLect8AnoTexto"
        Public Shared AnoLect9Ano As String = "AnoLect9Ano"
        Public Shared AnoLect9AnoTexto As String = "AnoLect9AnoTexto"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared Media As String = "Media"
        Public Shared DataDiploma As String = "DataDiploma"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Livro As String = "Livro"
        Public Shared Folha As String = "Folha"
        Public Shared NumeroDocumentoDiploma As String = "NumeroDocumentoDiploma"
        Public Shared CodigoDocumentoDiploma As String = "CodigoDocumentoDiploma"
        Public Shared PasseJovemDiploma As String = "PasseJovemDiploma"
        Public Shared NumeroDocumentoCertificado As String = "NumeroDocumentoCertificado"
        Public Shared CodigoDocumentoCertificado As String = "CodigoDocumentoCertificado"
        Public Shared AreaExperienciasDesenvolvidasPIT As String = "AreaExperienciasDesenvolvidasPIT"
        Public Shared PasseJovemCertificado As String = "PasseJovemCertificado"
        Public Shared LinkCertificado As String = "LinkCertificado"
        Public Shared LinkDiploma As String = "LinkDiploma"
        ''' <summary>
        ''' Each entry here must stay in step with the matching ColumnName in GetTableSchema,
        ''' because the properties look columns up by these strings.
        ''' </summary>
        Public Shared CertificadoDiplomaDL54 As String = "CertificadoDiplomaDL54"
    End Structure
#End Region

	
End Class
End Namespace
