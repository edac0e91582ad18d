' Maps one row of the dbo.D_HabilitacoesSecundario table, reached through the
' SubSonicProviderIdentificacao data provider, onto a SubSonic ActiveRecord object. A shared
' column schema is built on first use and registered once with that provider. Every constructor,
' the typed column accessors and CreateQuery then read that schema. Instance properties read and
' write column values by the names held in the nested Columns structure. Nullable columns are
' exposed as plain values paired with a HasValue flag, and a null reads back as 0, False or 1
' January 1900. The shared Insert and Update methods take every column as an argument, fill a
' fresh object and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports InovarMais.Core

Namespace LorroTix.TORMERIO
''' <summary>
''' Serializable allows runtime serialization of whole instances. The XmlAttribute and XmlIgnore
''' markers on the properties separately shape XML output: each column becomes an attribute and the
''' HasValue flags are left out. As a result, a null column serialises as 0, False or 1 January 1900
''' and deserialises as that concrete value, not as null. The public parameterless constructor below
''' is what the XML serializer needs to rebuild an instance.
''' </summary>
<Serializable()> _
Public Class HabilitacoesSecundario
    Inherits ActiveRecord(Of HabilitacoesSecundario)
#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds an empty record for insertion. SetSQLProps runs first so the shared schema exists
	''' before the defaults or the new-record mark touch any column. Defaults then come from
	''' SetDefaults through InitSetDefaults. MarkNew flags the object as new, which is the state the
	''' shared Insert relies on and which Update later switches off.
	''' </summary>
	Public Sub New()        
        SetSQLProps()        
        InitSetDefaults
        MarkNew()        
    End Sub

     ''' <summary>
     ''' Empty-record constructor that bypasses SetDefaults entirely. Only when useDatabaseDefaults
     ''' is True does it call ForceDefaults; with False the object is marked new with no default
     ''' step at all. Choose this overload only when one of those two behaviours is wanted instead
     ''' of the SetDefaults path the other constructors take.
     ''' </summary>
     Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    
    ''' <summary>
    ''' Single wrapper around the base SetDefaults, giving the three constructors that apply
    ''' defaults one shared call.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the existing row whose PK_HabilitacoesSecundario, an Int32 identity column, equals
    ''' keyID. Defaults are applied before LoadByKey, so columns the load fills replace them.
    ''' MarkNew is not called here, which leaves the new-or-existing state to the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName equals columnValue. Pass a name from the Columns structure,
    ''' for example Columns.Fk_Aluno, so it matches the column names registered in the schema. As in
    ''' the key constructor, defaults are set before LoadByParam runs.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
    
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Every constructor calls this first. After the first build it costs only a flag check,
    ''' because GetTableSchema does nothing while IsSchemaInitialized reports True.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
            GetTableSchema()        
    End Sub
    
    ''' <summary>
    ''' Shared access point for the table definition. When BaseSchema has not been assigned yet, the
    ''' schema is built on the spot. That is why CreateQuery and the typed column accessors work
    ''' before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the TableSchema.Table once and appends columns in a fixed order, positions 0 to 50.
    ''' The typed column accessors near the end of the class index that order by number. Inserting,
    ''' removing or reordering a column here therefore shifts every later index, and those accessors
    ''' must be renumbered to match.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        ' The whole build runs only while the base class reports no initialised schema. Once it
        ' does, later calls fall straight through without rebuilding or re-registering anything.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_HabilitacoesSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' A fresh, empty column collection must be in place before the first Add below; each
            ' Add appends at the next position.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Qualifies the table with the dbo schema name on the table object itself.
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_HabilitacoesSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Position 0 is the primary key and the only AutoIncrement column, so the database
            ' assigns its value. Insert therefore never sets Pk_HabilitacoesSecundario, while
            ' Update must set it to pick the row.
            colvarPk_HabilitacoesSecundario.ColumnName = "PK_HabilitacoesSecundario"
            colvarPk_HabilitacoesSecundario.DataType = DbType.Int32
            colvarPk_HabilitacoesSecundario.MaxLength = 0
            colvarPk_HabilitacoesSecundario.AutoIncrement = True
            colvarPk_HabilitacoesSecundario.IsNullable = False
            ' IsNullable False and IsPrimaryKey True appear together only on this column; every
            ' other column below is nullable and none is a key.
            colvarPk_HabilitacoesSecundario.IsPrimaryKey = True
            colvarPk_HabilitacoesSecundario.IsForeignKey = False
            colvarPk_HabilitacoesSecundario.IsReadOnly = False
            schema.Columns.Add(colvarPk_HabilitacoesSecundario)
            
            ' Position 1 is FK_Aluno, a nullable Int32. Like the other FK_ columns it is flagged
            ' IsForeignKey False, so this schema declares no relation to another table and any
            ' link is kept by the code that sets the value.
            Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False
            schema.Columns.Add(colvarFk_Aluno)
            
            ' Position 2, FK_NivelEscolar, has the same shape as FK_Aluno: a nullable Int32 that
            ' the Fk_NivelEscolar property reports as 0 when null.
            Dim colvarFk_NivelEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_NivelEscolar.ColumnName = "FK_NivelEscolar"
            colvarFk_NivelEscolar.DataType = DbType.Int32
            colvarFk_NivelEscolar.MaxLength = 0
            colvarFk_NivelEscolar.AutoIncrement = False
            colvarFk_NivelEscolar.IsNullable = True
            colvarFk_NivelEscolar.IsPrimaryKey = False
            colvarFk_NivelEscolar.IsForeignKey = False
            colvarFk_NivelEscolar.IsReadOnly = False
            schema.Columns.Add(colvarFk_NivelEscolar)
            
            ' Position 3 is FK_Curriculo, another nullable Int32. The NomeCurriculo text at
            ' position 4 is a separate column, and nothing in this class keeps the two in step.
            Dim colvarFk_Curriculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Curriculo.ColumnName = "FK_Curriculo"
            colvarFk_Curriculo.DataType = DbType.Int32
            colvarFk_Curriculo.MaxLength = 0
            colvarFk_Curriculo.AutoIncrement = False
            colvarFk_Curriculo.IsNullable = True
            colvarFk_Curriculo.IsPrimaryKey = False
            colvarFk_Curriculo.IsForeignKey = False
            colvarFk_Curriculo.IsReadOnly = False
            schema.Columns.Add(colvarFk_Curriculo)
            
            ' Position 4 is non-Unicode text, since DbType.AnsiString maps to a single-byte
            ' character type, with a MaxLength of 255.
            Dim colvarNomeCurriculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeCurriculo.ColumnName = "NomeCurriculo"
            colvarNomeCurriculo.DataType = DbType.AnsiString
            colvarNomeCurriculo.MaxLength = 255
            colvarNomeCurriculo.AutoIncrement = False
            colvarNomeCurriculo.IsNullable = True
            colvarNomeCurriculo.IsPrimaryKey = False
            colvarNomeCurriculo.IsForeignKey = False
            colvarNomeCurriculo.IsReadOnly = False
            schema.Columns.Add(colvarNomeCurriculo)
            
            ' Positions 5 to 10 form three pairs, one each for the year labels 10, 11 and 12. Each
            ' pair is an Int32 column followed by an AnsiString column of up to 50 characters.
            ' Each half of a pair is its own column, so writing one leaves the other as it was.
            Dim colvarAnoLect10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLect10Ano.ColumnName = "AnoLect10Ano"
            colvarAnoLect10Ano.DataType = DbType.Int32
            colvarAnoLect10Ano.MaxLength = 0
            colvarAnoLect10Ano.AutoIncrement = False
            colvarAnoLect10Ano.IsNullable = True
            colvarAnoLect10Ano.IsPrimaryKey = False
            colvarAnoLect10Ano.IsForeignKey = False
            colvarAnoLect10Ano.IsReadOnly = False
            schema.Columns.Add(colvarAnoLect10Ano)
            
            ' Position 6, the 50-character text companion of AnoLect10Ano.
            Dim colvarAnoLect10AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLect10AnoTexto.ColumnName = "AnoLect10AnoTexto"
            colvarAnoLect10AnoTexto.DataType = DbType.AnsiString
            colvarAnoLect10AnoTexto.MaxLength = 50
            colvarAnoLect10AnoTexto.AutoIncrement = False
            colvarAnoLect10AnoTexto.IsNullable = True
            colvarAnoLect10AnoTexto.IsPrimaryKey = False
            colvarAnoLect10AnoTexto.IsForeignKey = False
            colvarAnoLect10AnoTexto.IsReadOnly = False
            schema.Columns.Add(colvarAnoLect10AnoTexto)
            
            ' Position 7, an Int32 like AnoLect10Ano; the AnoLect11Ano property reads a null here
            ' as 0.
            Dim colvarAnoLect11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLect11Ano.ColumnName = "AnoLect11Ano"
            colvarAnoLect11Ano.DataType = DbType.Int32
            colvarAnoLect11Ano.MaxLength = 0
            colvarAnoLect11Ano.AutoIncrement = False
            colvarAnoLect11Ano.IsNullable = True
            colvarAnoLect11Ano.IsPrimaryKey = False
            colvarAnoLect11Ano.IsForeignKey = False
            colvarAnoLect11Ano.IsReadOnly = False
            schema.Columns.Add(colvarAnoLect11Ano)
            
            ' Position 8, the 50-character text companion of AnoLect11Ano.
            Dim colvarAnoLect11AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLect11AnoTexto.ColumnName = "AnoLect11AnoTexto"
            colvarAnoLect11AnoTexto.DataType = DbType.AnsiString
            colvarAnoLect11AnoTexto.MaxLength = 50
            colvarAnoLect11AnoTexto.AutoIncrement = False
            colvarAnoLect11AnoTexto.IsNullable = True
            colvarAnoLect11AnoTexto.IsPrimaryKey = False
            colvarAnoLect11AnoTexto.IsForeignKey = False
            colvarAnoLect11AnoTexto.IsReadOnly = False
            schema.Columns.Add(colvarAnoLect11AnoTexto)
            
            ' Position 9, the Int32 of the third year pair.
            Dim colvarAnoLect12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLect12Ano.ColumnName = "AnoLect12Ano"
            colvarAnoLect12Ano.DataType = DbType.Int32
            colvarAnoLect12Ano.MaxLength = 0
            colvarAnoLect12Ano.AutoIncrement = False
            colvarAnoLect12Ano.IsNullable = True
            colvarAnoLect12Ano.IsPrimaryKey = False
            colvarAnoLect12Ano.IsForeignKey = False
            colvarAnoLect12Ano.IsReadOnly = False
            schema.Columns.Add(colvarAnoLect12Ano)
            
            ' Position 10 closes the year pairs with the 50-character text companion of
            ' AnoLect12Ano.
            Dim colvarAnoLect12AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLect12AnoTexto.ColumnName = "AnoLect12AnoTexto"
            colvarAnoLect12AnoTexto.DataType = DbType.AnsiString
            colvarAnoLect12AnoTexto.MaxLength = 50
            colvarAnoLect12AnoTexto.AutoIncrement = False
            colvarAnoLect12AnoTexto.IsNullable = True
            colvarAnoLect12AnoTexto.IsPrimaryKey = False
            colvarAnoLect12AnoTexto.IsForeignKey = False
            colvarAnoLect12AnoTexto.IsReadOnly = False
            schema.Columns.Add(colvarAnoLect12AnoTexto)
            
            ' Position 11 is a nullable Boolean. The RegistoManual property folds null into False,
            ' so only RegistoManualHasValue can tell an unset row from an explicit False.
            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schema.Columns.Add(colvarRegistoManual)
            
            ' Position 12 is a nullable Double. The Media property turns null into 0, so a stored
            ' 0.0 and a missing value read the same.
            Dim colvarMedia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMedia.ColumnName = "Media"
            colvarMedia.DataType = DbType.Double
            colvarMedia.MaxLength = 0
            colvarMedia.AutoIncrement = False
            colvarMedia.IsNullable = True
            colvarMedia.IsPrimaryKey = False
            colvarMedia.IsForeignKey = False
            colvarMedia.IsReadOnly = False
            schema.Columns.Add(colvarMedia)
            
            ' Position 13 is a nullable DateTime. DataDiploma reports a null here as 1 January
            ' 1900 rather than raising an error.
            Dim colvarDataDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataDiploma.ColumnName = "DataDiploma"
            colvarDataDiploma.DataType = DbType.DateTime
            colvarDataDiploma.MaxLength = 0
            colvarDataDiploma.AutoIncrement = False
            colvarDataDiploma.IsNullable = True
            colvarDataDiploma.IsPrimaryKey = False
            colvarDataDiploma.IsForeignKey = False
            colvarDataDiploma.IsReadOnly = False
            schema.Columns.Add(colvarDataDiploma)
            
            ' Positions 14 to 16 are nullable Booleans, one for each of the year labels 10, 11 and
            ' 12, in that order.
            Dim colvarTransita10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTransita10Ano.ColumnName = "Transita10Ano"
            colvarTransita10Ano.DataType = DbType.Boolean
            colvarTransita10Ano.MaxLength = 0
            colvarTransita10Ano.AutoIncrement = False
            colvarTransita10Ano.IsNullable = True
            colvarTransita10Ano.IsPrimaryKey = False
            colvarTransita10Ano.IsForeignKey = False
            colvarTransita10Ano.IsReadOnly = False
            schema.Columns.Add(colvarTransita10Ano)
            
            ' Position 15, the Boolean for year label 11.
            Dim colvarTransita11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTransita11Ano.ColumnName = "Transita11Ano"
            colvarTransita11Ano.DataType = DbType.Boolean
            colvarTransita11Ano.MaxLength = 0
            colvarTransita11Ano.AutoIncrement = False
            colvarTransita11Ano.IsNullable = True
            colvarTransita11Ano.IsPrimaryKey = False
            colvarTransita11Ano.IsForeignKey = False
            colvarTransita11Ano.IsReadOnly = False
            schema.Columns.Add(colvarTransita11Ano)
            
            ' Position 16, the Boolean for year label 12.
            Dim colvarTransita12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTransita12Ano.ColumnName = "Transita12Ano"
            colvarTransita12Ano.DataType = DbType.Boolean
            colvarTransita12Ano.MaxLength = 0
            colvarTransita12Ano.AutoIncrement = False
            colvarTransita12Ano.IsNullable = True
            colvarTransita12Ano.IsPrimaryKey = False
            colvarTransita12Ano.IsForeignKey = False
            colvarTransita12Ano.IsReadOnly = False
            schema.Columns.Add(colvarTransita12Ano)
            
            ' Positions 17 to 20 hold CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. The On
            ' columns are DateTime and the By columns are AnsiString of up to 50 characters.
            ' Insert and Update both write all four straight from their arguments.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)
            
            ' Position 18, the CreatedBy text, limited to 50 characters.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)
            
            ' Position 19, the ModifiedOn DateTime; the ModifiedOn property reads null as 1
            ' January 1900.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)
            
            ' Position 20, the ModifiedBy text, limited to 50 characters.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)
            
            ' Position 21, a nullable Double read as 0 when null by MediaDeAcesso.
            Dim colvarMediaDeAcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaDeAcesso.ColumnName = "MediaDeAcesso"
            colvarMediaDeAcesso.DataType = DbType.Double
            colvarMediaDeAcesso.MaxLength = 0
            colvarMediaDeAcesso.AutoIncrement = False
            colvarMediaDeAcesso.IsNullable = True
            colvarMediaDeAcesso.IsPrimaryKey = False
            colvarMediaDeAcesso.IsForeignKey = False
            colvarMediaDeAcesso.IsReadOnly = False
            schema.Columns.Add(colvarMediaDeAcesso)
            
            ' Position 22, a nullable Boolean.
            Dim colvarEnsinoArticulado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEnsinoArticulado.ColumnName = "EnsinoArticulado"
            colvarEnsinoArticulado.DataType = DbType.Boolean
            colvarEnsinoArticulado.MaxLength = 0
            colvarEnsinoArticulado.AutoIncrement = False
            colvarEnsinoArticulado.IsNullable = True
            colvarEnsinoArticulado.IsPrimaryKey = False
            colvarEnsinoArticulado.IsForeignKey = False
            colvarEnsinoArticulado.IsReadOnly = False
            schema.Columns.Add(colvarEnsinoArticulado)
            
            ' Position 23, a nullable Boolean. The Activo property returns False for both an
            ' explicit False and a null, so filter on ActivoHasValue where the difference matters.
            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schema.Columns.Add(colvarActivo)
            
            ' Positions 24 to 26 are AnsiString columns of up to 250 characters. The third is
            ' spelled PAT in capitals in the database, and Columns.Pat carries that exact
            ' spelling.
            Dim colvarLivro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLivro.ColumnName = "Livro"
            colvarLivro.DataType = DbType.AnsiString
            colvarLivro.MaxLength = 250
            colvarLivro.AutoIncrement = False
            colvarLivro.IsNullable = True
            colvarLivro.IsPrimaryKey = False
            colvarLivro.IsForeignKey = False
            colvarLivro.IsReadOnly = False
            schema.Columns.Add(colvarLivro)
            
            Dim colvarFolha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFolha.ColumnName = "Folha"
            colvarFolha.DataType = DbType.AnsiString
            colvarFolha.MaxLength = 250
            colvarFolha.AutoIncrement = False
            colvarFolha.IsNullable = True
            colvarFolha.IsPrimaryKey = False
            colvarFolha.IsForeignKey = False
            colvarFolha.IsReadOnly = False
            schema.Columns.Add(colvarFolha)
            
            Dim colvarPat As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPat.ColumnName = "PAT"
            colvarPat.DataType = DbType.AnsiString
            colvarPat.MaxLength = 250
            colvarPat.AutoIncrement = False
            colvarPat.IsNullable = True
            colvarPat.IsPrimaryKey = False
            colvarPat.IsForeignKey = False
            colvarPat.IsReadOnly = False
            schema.Columns.Add(colvarPat)
            
            ' Position 27, FK_ProfessorOrientador, is a nullable Int32 that is likewise not
            ' flagged as a foreign key.
            Dim colvarFk_ProfessorOrientador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_ProfessorOrientador.ColumnName = "FK_ProfessorOrientador"
            colvarFk_ProfessorOrientador.DataType = DbType.Int32
            colvarFk_ProfessorOrientador.MaxLength = 0
            colvarFk_ProfessorOrientador.AutoIncrement = False
            colvarFk_ProfessorOrientador.IsNullable = True
            colvarFk_ProfessorOrientador.IsPrimaryKey = False
            colvarFk_ProfessorOrientador.IsForeignKey = False
            colvarFk_ProfessorOrientador.IsReadOnly = False
            schema.Columns.Add(colvarFk_ProfessorOrientador)
            
            ' Position 28 is AnsiString with MaxLength 3000, longer than the 250-character texts
            ' before it but shorter than the 4000-character ones further down.
            Dim colvarProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarProjecto.ColumnName = "Projecto"
            colvarProjecto.DataType = DbType.AnsiString
            colvarProjecto.MaxLength = 3000
            colvarProjecto.AutoIncrement = False
            colvarProjecto.IsNullable = True
            colvarProjecto.IsPrimaryKey = False
            colvarProjecto.IsForeignKey = False
            colvarProjecto.IsReadOnly = False
            schema.Columns.Add(colvarProjecto)
            
            ' Position 29 is a nullable DateTime, read as 1 January 1900 when null.
            Dim colvarDataProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataProjecto.ColumnName = "DataProjecto"
            colvarDataProjecto.DataType = DbType.DateTime
            colvarDataProjecto.MaxLength = 0
            colvarDataProjecto.AutoIncrement = False
            colvarDataProjecto.IsNullable = True
            colvarDataProjecto.IsPrimaryKey = False
            colvarDataProjecto.IsForeignKey = False
            colvarDataProjecto.IsReadOnly = False
            schema.Columns.Add(colvarDataProjecto)
            
            ' Position 30 is a nullable Int32, read as 0 when null.
            Dim colvarCodigoInternoCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigoInternoCurso.ColumnName = "CodigoInternoCurso"
            colvarCodigoInternoCurso.DataType = DbType.Int32
            colvarCodigoInternoCurso.MaxLength = 0
            colvarCodigoInternoCurso.AutoIncrement = False
            colvarCodigoInternoCurso.IsNullable = True
            colvarCodigoInternoCurso.IsPrimaryKey = False
            colvarCodigoInternoCurso.IsForeignKey = False
            colvarCodigoInternoCurso.IsReadOnly = False
            schema.Columns.Add(colvarCodigoInternoCurso)
            
            ' Positions 31 and 32 are nullable Doubles whose names add the SemEF suffix to Media
            ' and MediaDeAcesso. Each is stored independently, and nothing in this class derives
            ' either one from its counterpart.
            Dim colvarMediaSemEF As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaSemEF.ColumnName = "MediaSemEF"
            colvarMediaSemEF.DataType = DbType.Double
            colvarMediaSemEF.MaxLength = 0
            colvarMediaSemEF.AutoIncrement = False
            colvarMediaSemEF.IsNullable = True
            colvarMediaSemEF.IsPrimaryKey = False
            colvarMediaSemEF.IsForeignKey = False
            colvarMediaSemEF.IsReadOnly = False
            schema.Columns.Add(colvarMediaSemEF)
            
            ' Position 32, the second SemEF Double.
            Dim colvarMediaDeAcessoSemEF As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaDeAcessoSemEF.ColumnName = "MediaDeAcessoSemEF"
            colvarMediaDeAcessoSemEF.DataType = DbType.Double
            colvarMediaDeAcessoSemEF.MaxLength = 0
            colvarMediaDeAcessoSemEF.AutoIncrement = False
            colvarMediaDeAcessoSemEF.IsNullable = True
            colvarMediaDeAcessoSemEF.IsPrimaryKey = False
            colvarMediaDeAcessoSemEF.IsForeignKey = False
            colvarMediaDeAcessoSemEF.IsReadOnly = False
            schema.Columns.Add(colvarMediaDeAcessoSemEF)
            
            ' Position 33 is spelled CEI in capitals in the database, while the property and the
            ' Columns field use Cei. Lookups should go through Columns.Cei so the stored spelling
            ' is used.
            Dim colvarCei As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCei.ColumnName = "CEI"
            colvarCei.DataType = DbType.Boolean
            colvarCei.MaxLength = 0
            colvarCei.AutoIncrement = False
            colvarCei.IsNullable = True
            colvarCei.IsPrimaryKey = False
            colvarCei.IsForeignKey = False
            colvarCei.IsReadOnly = False
            schema.Columns.Add(colvarCei)
            
            ' Position 34, a nullable Boolean.
            Dim colvarDespacho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDespacho.ColumnName = "Despacho"
            colvarDespacho.DataType = DbType.Boolean
            colvarDespacho.MaxLength = 0
            colvarDespacho.AutoIncrement = False
            colvarDespacho.IsNullable = True
            colvarDespacho.IsPrimaryKey = False
            colvarDespacho.IsForeignKey = False
            colvarDespacho.IsReadOnly = False
            schema.Columns.Add(colvarDespacho)
            
            ' Positions 35 to 37 describe the diploma with two AnsiString columns of 255
            ' characters and one of 4000. Positions 38 to 40 repeat the same layout for the
            ' certificate.
            Dim colvarNumeroDocumentoDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroDocumentoDiploma.ColumnName = "NumeroDocumentoDiploma"
            colvarNumeroDocumentoDiploma.DataType = DbType.AnsiString
            colvarNumeroDocumentoDiploma.MaxLength = 255
            colvarNumeroDocumentoDiploma.AutoIncrement = False
            colvarNumeroDocumentoDiploma.IsNullable = True
            colvarNumeroDocumentoDiploma.IsPrimaryKey = False
            colvarNumeroDocumentoDiploma.IsForeignKey = False
            colvarNumeroDocumentoDiploma.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDocumentoDiploma)
            
            ' Position 36, the second 255-character diploma text.
            Dim colvarCodigoDocumentoDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigoDocumentoDiploma.ColumnName = "CodigoDocumentoDiploma"
            colvarCodigoDocumentoDiploma.DataType = DbType.AnsiString
            colvarCodigoDocumentoDiploma.MaxLength = 255
            colvarCodigoDocumentoDiploma.AutoIncrement = False
            colvarCodigoDocumentoDiploma.IsNullable = True
            colvarCodigoDocumentoDiploma.IsPrimaryKey = False
            colvarCodigoDocumentoDiploma.IsForeignKey = False
            colvarCodigoDocumentoDiploma.IsReadOnly = False
            schema.Columns.Add(colvarCodigoDocumentoDiploma)
            
            ' Position 37, a 4000-character AnsiString column.
            Dim colvarPasseJovemDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPasseJovemDiploma.ColumnName = "PasseJovemDiploma"
            colvarPasseJovemDiploma.DataType = DbType.AnsiString
            colvarPasseJovemDiploma.MaxLength = 4000
            colvarPasseJovemDiploma.AutoIncrement = False
            colvarPasseJovemDiploma.IsNullable = True
            colvarPasseJovemDiploma.IsPrimaryKey = False
            colvarPasseJovemDiploma.IsForeignKey = False
            colvarPasseJovemDiploma.IsReadOnly = False
            schema.Columns.Add(colvarPasseJovemDiploma)
            
            ' Position 38 starts the certificate trio, mirroring the diploma columns one for one.
            Dim colvarNumeroDocumentoCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroDocumentoCertificado.ColumnName = "NumeroDocumentoCertificado"
            colvarNumeroDocumentoCertificado.DataType = DbType.AnsiString
            colvarNumeroDocumentoCertificado.MaxLength = 255
            colvarNumeroDocumentoCertificado.AutoIncrement = False
            colvarNumeroDocumentoCertificado.IsNullable = True
            colvarNumeroDocumentoCertificado.IsPrimaryKey = False
            colvarNumeroDocumentoCertificado.IsForeignKey = False
            colvarNumeroDocumentoCertificado.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDocumentoCertificado)
            
            Dim colvarCodigoDocumentoCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigoDocumentoCertificado.ColumnName = "CodigoDocumentoCertificado"
            colvarCodigoDocumentoCertificado.DataType = DbType.AnsiString
            colvarCodigoDocumentoCertificado.MaxLength = 255
            colvarCodigoDocumentoCertificado.AutoIncrement = False
            colvarCodigoDocumentoCertificado.IsNullable = True
            colvarCodigoDocumentoCertificado.IsPrimaryKey = False
            colvarCodigoDocumentoCertificado.IsForeignKey = False
            colvarCodigoDocumentoCertificado.IsReadOnly = False
            schema.Columns.Add(colvarCodigoDocumentoCertificado)
            
            ' Position 40, a 4000-character AnsiString column like its diploma counterpart.
            Dim colvarPasseJovemCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPasseJovemCertificado.ColumnName = "PasseJovemCertificado"
            colvarPasseJovemCertificado.DataType = DbType.AnsiString
            colvarPasseJovemCertificado.MaxLength = 4000
            colvarPasseJovemCertificado.AutoIncrement = False
            colvarPasseJovemCertificado.IsNullable = True
            colvarPasseJovemCertificado.IsPrimaryKey = False
            colvarPasseJovemCertificado.IsForeignKey = False
            colvarPasseJovemCertificado.IsReadOnly = False
            schema.Columns.Add(colvarPasseJovemCertificado)
            
            ' Position 41 is declared with MaxLength -1 instead of a positive length. It is the
            ' only column in this schema without a positive size.
            Dim colvarAreaExperienciasDesenvolvidasPIT As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAreaExperienciasDesenvolvidasPIT.ColumnName = "AreaExperienciasDesenvolvidasPIT"
            colvarAreaExperienciasDesenvolvidasPIT.DataType = DbType.AnsiString
            colvarAreaExperienciasDesenvolvidasPIT.MaxLength = -1
            colvarAreaExperienciasDesenvolvidasPIT.AutoIncrement = False
            colvarAreaExperienciasDesenvolvidasPIT.IsNullable = True
            colvarAreaExperienciasDesenvolvidasPIT.IsPrimaryKey = False
            colvarAreaExperienciasDesenvolvidasPIT.IsForeignKey = False
            colvarAreaExperienciasDesenvolvidasPIT.IsReadOnly = False
            schema.Columns.Add(colvarAreaExperienciasDesenvolvidasPIT)
            
            ' Positions 42 and 43 are AnsiString columns of up to 4000 characters each, one for
            ' the certificate and one for the diploma.
            Dim colvarLinkCertificado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLinkCertificado.ColumnName = "LinkCertificado"
            colvarLinkCertificado.DataType = DbType.AnsiString
            colvarLinkCertificado.MaxLength = 4000
            colvarLinkCertificado.AutoIncrement = False
            colvarLinkCertificado.IsNullable = True
            colvarLinkCertificado.IsPrimaryKey = False
            colvarLinkCertificado.IsForeignKey = False
            colvarLinkCertificado.IsReadOnly = False
            schema.Columns.Add(colvarLinkCertificado)
            
            Dim colvarLinkDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLinkDiploma.ColumnName = "LinkDiploma"
            colvarLinkDiploma.DataType = DbType.AnsiString
            colvarLinkDiploma.MaxLength = 4000
            colvarLinkDiploma.AutoIncrement = False
            colvarLinkDiploma.IsNullable = True
            colvarLinkDiploma.IsPrimaryKey = False
            colvarLinkDiploma.IsForeignKey = False
            colvarLinkDiploma.IsReadOnly = False
            schema.Columns.Add(colvarLinkDiploma)
            
            ' Position 44, a nullable Boolean.
            Dim colvarCertificadoDiplomaDL54 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCertificadoDiplomaDL54.ColumnName = "CertificadoDiplomaDL54"
            colvarCertificadoDiplomaDL54.DataType = DbType.Boolean
            colvarCertificadoDiplomaDL54.MaxLength = 0
            colvarCertificadoDiplomaDL54.AutoIncrement = False
            colvarCertificadoDiplomaDL54.IsNullable = True
            colvarCertificadoDiplomaDL54.IsPrimaryKey = False
            colvarCertificadoDiplomaDL54.IsForeignKey = False
            colvarCertificadoDiplomaDL54.IsReadOnly = False
            schema.Columns.Add(colvarCertificadoDiplomaDL54)
            
            ' Position 45, a nullable Boolean, read as False when null.
            Dim colvarMediaBloqueada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaBloqueada.ColumnName = "MediaBloqueada"
            colvarMediaBloqueada.DataType = DbType.Boolean
            colvarMediaBloqueada.MaxLength = 0
            colvarMediaBloqueada.AutoIncrement = False
            colvarMediaBloqueada.IsNullable = True
            colvarMediaBloqueada.IsPrimaryKey = False
            colvarMediaBloqueada.IsForeignKey = False
            colvarMediaBloqueada.IsReadOnly = False
            schema.Columns.Add(colvarMediaBloqueada)
            
            ' Position 46, a nullable Boolean, read as False when null.
            Dim colvarIgnorarExames As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIgnorarExames.ColumnName = "IgnorarExames"
            colvarIgnorarExames.DataType = DbType.Boolean
            colvarIgnorarExames.MaxLength = 0
            colvarIgnorarExames.AutoIncrement = False
            colvarIgnorarExames.IsNullable = True
            colvarIgnorarExames.IsPrimaryKey = False
            colvarIgnorarExames.IsForeignKey = False
            colvarIgnorarExames.IsReadOnly = False
            schema.Columns.Add(colvarIgnorarExames)
            
            ' Position 47, a nullable Int32, read as 0 when null.
            Dim colvarVariante As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVariante.ColumnName = "Variante"
            colvarVariante.DataType = DbType.Int32
            colvarVariante.MaxLength = 0
            colvarVariante.AutoIncrement = False
            colvarVariante.IsNullable = True
            colvarVariante.IsPrimaryKey = False
            colvarVariante.IsForeignKey = False
            colvarVariante.IsReadOnly = False
            schema.Columns.Add(colvarVariante)
            
            ' Positions 48 and 49 are nullable Booleans, one each for year labels 10 and 11; no
            ' column for label 12 exists in this group.
            Dim colvarEquivalenciaEstrangeira10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEquivalenciaEstrangeira10Ano.ColumnName = "EquivalenciaEstrangeira10Ano"
            colvarEquivalenciaEstrangeira10Ano.DataType = DbType.Boolean
            colvarEquivalenciaEstrangeira10Ano.MaxLength = 0
            colvarEquivalenciaEstrangeira10Ano.AutoIncrement = False
            colvarEquivalenciaEstrangeira10Ano.IsNullable = True
            colvarEquivalenciaEstrangeira10Ano.IsPrimaryKey = False
            colvarEquivalenciaEstrangeira10Ano.IsForeignKey = False
            colvarEquivalenciaEstrangeira10Ano.IsReadOnly = False
            schema.Columns.Add(colvarEquivalenciaEstrangeira10Ano)
            
            Dim colvarEquivalenciaEstrangeira11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEquivalenciaEstrangeira11Ano.ColumnName = "EquivalenciaEstrangeira11Ano"
            colvarEquivalenciaEstrangeira11Ano.DataType = DbType.Boolean
            colvarEquivalenciaEstrangeira11Ano.MaxLength = 0
            colvarEquivalenciaEstrangeira11Ano.AutoIncrement = False
            colvarEquivalenciaEstrangeira11Ano.IsNullable = True
            colvarEquivalenciaEstrangeira11Ano.IsPrimaryKey = False
            colvarEquivalenciaEstrangeira11Ano.IsForeignKey = False
            colvarEquivalenciaEstrangeira11Ano.IsReadOnly = False
            schema.Columns.Add(colvarEquivalenciaEstrangeira11Ano)
            
            ' Position 50 is the last column, a nullable Double. Its typed accessor reads
            ' Schema.Columns(50), so a column appended after it would take position 51.
            Dim colvarNotaEquivalenciaEstrangeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNotaEquivalenciaEstrangeira.ColumnName = "NotaEquivalenciaEstrangeira"
            colvarNotaEquivalenciaEstrangeira.DataType = DbType.Double
            colvarNotaEquivalenciaEstrangeira.MaxLength = 0
            colvarNotaEquivalenciaEstrangeira.AutoIncrement = False
            colvarNotaEquivalenciaEstrangeira.IsNullable = True
            colvarNotaEquivalenciaEstrangeira.IsPrimaryKey = False
            colvarNotaEquivalenciaEstrangeira.IsForeignKey = False
            colvarNotaEquivalenciaEstrangeira.IsReadOnly = False
            schema.Columns.Add(colvarNotaEquivalenciaEstrangeira)
            
            ' BaseSchema is assigned before the provider registration. From here on, Schema
            ' returns this object and the constructors stop rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesSecundario",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema builds the definition first when
    ''' needed, so this works with no instance in existence.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region    

#Region "Props"
          
    ''' <summary>
    ''' Primary key accessor. Unlike the other numeric properties it reads the column as a plain
    ''' Integer with no null check, and it has no HasValue companion. On a record that was never
    ''' saved or loaded it holds whatever the defaults left there.
    ''' </summary>
    <XmlAttribute("Pk_HabilitacoesSecundario")> _
    Public Property Pk_HabilitacoesSecundario As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesSecundario)
        End Get
        Set
            SetColumnValue(Columns.Pk_HabilitacoesSecundario, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Int32 exposed as Integer. A null column reads as 0, so a stored 0 and a missing
    ''' value look identical here; use Fk_AlunoHasValue to tell them apart. The setter always writes
    ''' a concrete number, never null.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Aluno, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag view of the FK_Aluno column. Reading it reports whether the column is non-null. Setting
    ''' False writes Nothing and clears the value. Setting True writes 0 only when the column is
    ''' currently null and otherwise leaves it alone. Example: with FK_Aluno null, setting True
    ''' stores 0; with 42, setting True keeps 42 and setting False makes it null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not Value Then
                SetColumnValue(Columns.Fk_Aluno, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Same null-to-0 conversion as Fk_Aluno, applied to FK_NivelEscolar.
    ''' </summary>
    <XmlAttribute("Fk_NivelEscolar")> _
    Public Property Fk_NivelEscolar As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_NivelEscolar, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' The value setter takes a plain Integer, so setting this flag to False is the only route
    ''' through this class to store NULL in FK_NivelEscolar.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_NivelEscolarHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If Not Value Then
                SetColumnValue(Columns.Fk_NivelEscolar, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Fk_NivelEscolar, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Reads FK_Curriculo as Nullable(Of Integer) and unwraps it, returning 0 when it has no value.
    ''' </summary>
    <XmlAttribute("Fk_Curriculo")> _
    Public Property Fk_Curriculo As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curriculo)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Curriculo, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' The setter reads the current value before deciding, so assigning True never overwrites an
    ''' existing FK_Curriculo.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CurriculoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curriculo).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curriculo)
            If Not Value Then
                SetColumnValue(Columns.Fk_Curriculo, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Fk_Curriculo, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' String columns get no HasValue companion. The getter returns whatever GetColumnValue(Of
    ''' String) yields for the column, and the setter passes the given string through unchanged,
    ''' Nothing included.
    ''' </summary>
    <XmlAttribute("NomeCurriculo")> _
    Public Property NomeCurriculo As string
        Get
            Return GetColumnValue(Of string)(Columns.NomeCurriculo)
        End Get
        Set
            SetColumnValue(Columns.NomeCurriculo, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' A null year reads as 0. Since 0 is also a storable value, code displaying the year should
    ''' check AnoLect10AnoHasValue first.
    ''' </summary>
    <XmlAttribute("AnoLect10Ano")> _
    Public Property AnoLect10Ano As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect10Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AnoLect10Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Clearing with False writes Nothing. Setting True afterwards restores 0, not the earlier
    ''' year, because the previous value is not kept anywhere.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLect10AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect10Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect10Ano)
            If Not Value Then
                SetColumnValue(Columns.AnoLect10Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.AnoLect10Ano, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Text stored beside AnoLect10Ano; setting one never updates the other.
    ''' </summary>
    <XmlAttribute("AnoLect10AnoTexto")> _
    Public Property AnoLect10AnoTexto As string
        Get
            Return GetColumnValue(Of string)(Columns.AnoLect10AnoTexto)
        End Get
        Set
            SetColumnValue(Columns.AnoLect10AnoTexto, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Same unwrap as AnoLect10Ano for the second year pair, with 0 for null.
    ''' </summary>
    <XmlAttribute("AnoLect11Ano")> _
    Public Property AnoLect11Ano As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect11Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AnoLect11Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for AnoLect11Ano: False clears it, and True fills in 0 only when the column is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLect11AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect11Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect11Ano)
            If Not Value Then
                SetColumnValue(Columns.AnoLect11Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.AnoLect11Ano, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Text companion of AnoLect11Ano, up to 50 characters in the schema.
    ''' </summary>
    <XmlAttribute("AnoLect11AnoTexto")> _
    Public Property AnoLect11AnoTexto As string
        Get
            Return GetColumnValue(Of string)(Columns.AnoLect11AnoTexto)
        End Get
        Set
            SetColumnValue(Columns.AnoLect11AnoTexto, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Third year pair, with the same null-to-0 rule.
    ''' </summary>
    <XmlAttribute("AnoLect12Ano")> _
    Public Property AnoLect12Ano As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect12Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AnoLect12Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for AnoLect12Ano, behaving exactly like the other year flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLect12AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect12Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLect12Ano)
            If Not Value Then
                SetColumnValue(Columns.AnoLect12Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.AnoLect12Ano, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Text companion of AnoLect12Ano.
    ''' </summary>
    <XmlAttribute("AnoLect12AnoTexto")> _
    Public Property AnoLect12AnoTexto As string
        Get
            Return GetColumnValue(Of string)(Columns.AnoLect12AnoTexto)
        End Get
        Set
            SetColumnValue(Columns.AnoLect12AnoTexto, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when the column is null. Example: a row where RegistoManual
    ''' was never set returns False here, while RegistoManualHasValue returns False as well.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.RegistoManual, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting True on a null column stores an explicit False. The main property still reads False,
    ''' but the column is no longer null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If Not Value Then
                SetColumnValue(Columns.RegistoManual, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.RegistoManual, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Double read as 0 when null. A row with Media NULL reads 0.0 here, with
    ''' MediaHasValue False.
    ''' </summary>
    <XmlAttribute("Media")> _
    Public Property Media As Double
        Get
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Media, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Media. Setting True on a null column writes 0, which later reads the same as a real
    ''' average of 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Double))(Columns.Media).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If Not Value Then
                SetColumnValue(Columns.Media, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Media, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' A null date reads as New DateTime(1900, 1, 1), so date comparisons on unset rows see 1
    ''' January 1900 instead of failing.
    ''' </summary>
    <XmlAttribute("DataDiploma")> _
    Public Property DataDiploma As DateTime
        Get
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma)
            If Not prop.HasValue Then
                Return new DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.DataDiploma, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting True on a null date stores 1 January 1900 as a real value. After that,
    ''' DataDiplomaHasValue stays True while the getter returns the same date it would show for
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataDiplomaHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma)
            If Not Value Then
                SetColumnValue(Columns.DataDiploma, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.DataDiploma, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean for year label 10; null reads as False.
    ''' </summary>
    <XmlAttribute("Transita10Ano")> _
    Public Property Transita10Ano As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita10Ano)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Transita10Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Transita10Ano. False clears the column, and True writes False only when it is
    ''' empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Transita10AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita10Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita10Ano)
            If Not Value Then
                SetColumnValue(Columns.Transita10Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Transita10Ano, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean for year label 11; null reads as False.
    ''' </summary>
    <XmlAttribute("Transita11Ano")> _
    Public Property Transita11Ano As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita11Ano)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Transita11Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Transita11Ano, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Transita11AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita11Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita11Ano)
            If Not Value Then
                SetColumnValue(Columns.Transita11Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Transita11Ano, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean for year label 12; null reads as False.
    ''' </summary>
    <XmlAttribute("Transita12Ano")> _
    Public Property Transita12Ano As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita12Ano)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Transita12Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Transita12Ano, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Transita12AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita12Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita12Ano)
            If Not Value Then
                SetColumnValue(Columns.Transita12Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Transita12Ano, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Creation timestamp. A null reads as 1 January 1900, the same sentinel the other date
    ''' properties use.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not prop.HasValue Then
                Return new DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for CreatedOn. True on a null column stores 1 January 1900 rather than the current
    ''' time.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not Value Then
                SetColumnValue(Columns.CreatedOn, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Creation user text, passed through unchanged; the schema allows up to 50 characters.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As string
        Get
            Return GetColumnValue(Of string)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Modification timestamp, read as 1 January 1900 when null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return new DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for ModifiedOn; True on a null column stores 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not Value Then
                SetColumnValue(Columns.ModifiedOn, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Modification user text, passed through unchanged; the schema allows up to 50 characters.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As string
        Get
            Return GetColumnValue(Of string)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Double read as 0 when null.
    ''' </summary>
    <XmlAttribute("MediaDeAcesso")> _
    Public Property MediaDeAcesso As Double
        Get
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaDeAcesso)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.MediaDeAcesso, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for MediaDeAcesso; True on an empty column writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaDeAcessoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Double))(Columns.MediaDeAcesso).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaDeAcesso)
            If Not Value Then
                SetColumnValue(Columns.MediaDeAcesso, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.MediaDeAcesso, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when null.
    ''' </summary>
    <XmlAttribute("EnsinoArticulado")> _
    Public Property EnsinoArticulado As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnsinoArticulado)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.EnsinoArticulado, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for EnsinoArticulado. False writes Nothing, and True writes False only if nothing is
    ''' stored.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EnsinoArticuladoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.EnsinoArticulado).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnsinoArticulado)
            If Not Value Then
                SetColumnValue(Columns.EnsinoArticulado, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.EnsinoArticulado, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when null. Rows with no value and rows explicitly set to
    ''' False are indistinguishable here.
    ''' </summary>
    <XmlAttribute("Activo")> _
    Public Property Activo As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Activo, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Activo. It is the only way to see, or to create, the null state of this column
    ''' through this class.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ActivoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
            If Not Value Then
                SetColumnValue(Columns.Activo, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Activo, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Text column passed through unchanged, up to 250 characters in the schema.
    ''' </summary>
    <XmlAttribute("Livro")> _
    Public Property Livro As string
        Get
            Return GetColumnValue(Of string)(Columns.Livro)
        End Get
        Set
            SetColumnValue(Columns.Livro, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Text column passed through unchanged, up to 250 characters in the schema.
    ''' </summary>
    <XmlAttribute("Folha")> _
    Public Property Folha As string
        Get
            Return GetColumnValue(Of string)(Columns.Folha)
        End Get
        Set
            SetColumnValue(Columns.Folha, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' The XML attribute and the property are named Pat, while the database column is PAT. XML
    ''' documents use the former and stored data the latter.
    ''' </summary>
    <XmlAttribute("Pat")> _
    Public Property Pat As string
        Get
            Return GetColumnValue(Of string)(Columns.Pat)
        End Get
        Set
            SetColumnValue(Columns.Pat, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Int32 read as 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_ProfessorOrientador")> _
    Public Property Fk_ProfessorOrientador As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorOrientador)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_ProfessorOrientador, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Fk_ProfessorOrientador. Setting it False is how a record is left without a value in
    ''' this column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProfessorOrientadorHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorOrientador).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorOrientador)
            If Not Value Then
                SetColumnValue(Columns.Fk_ProfessorOrientador, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Fk_ProfessorOrientador, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Text column passed through unchanged, up to 3000 characters in the schema.
    ''' </summary>
    <XmlAttribute("Projecto")> _
    Public Property Projecto As string
        Get
            Return GetColumnValue(Of string)(Columns.Projecto)
        End Get
        Set
            SetColumnValue(Columns.Projecto, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable date read as 1 January 1900 when null.
    ''' </summary>
    <XmlAttribute("DataProjecto")> _
    Public Property DataProjecto As DateTime
        Get
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataProjecto)
            If Not prop.HasValue Then
                Return new DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.DataProjecto, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for DataProjecto; True on a null column stores 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataProjectoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataProjecto).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataProjecto)
            If Not Value Then
                SetColumnValue(Columns.DataProjecto, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.DataProjecto, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Int32 read as 0 when null.
    ''' </summary>
    <XmlAttribute("CodigoInternoCurso")> _
    Public Property CodigoInternoCurso As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoInternoCurso)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CodigoInternoCurso, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for CodigoInternoCurso; True fills in 0 only when the column is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodigoInternoCursoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoInternoCurso).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoInternoCurso)
            If Not Value Then
                SetColumnValue(Columns.CodigoInternoCurso, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.CodigoInternoCurso, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Double read as 0 when null. It is stored independently of Media, with no
    ''' calculation linking the two here.
    ''' </summary>
    <XmlAttribute("MediaSemEF")> _
    Public Property MediaSemEF As Double
        Get
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaSemEF)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.MediaSemEF, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for MediaSemEF; True on a null column writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaSemEFHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Double))(Columns.MediaSemEF).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaSemEF)
            If Not Value Then
                SetColumnValue(Columns.MediaSemEF, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.MediaSemEF, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Double read as 0 when null, stored independently of MediaDeAcesso.
    ''' </summary>
    <XmlAttribute("MediaDeAcessoSemEF")> _
    Public Property MediaDeAcessoSemEF As Double
        Get
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaDeAcessoSemEF)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.MediaDeAcessoSemEF, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for MediaDeAcessoSemEF; True on a null column writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaDeAcessoSemEFHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Double))(Columns.MediaDeAcessoSemEF).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaDeAcessoSemEF)
            If Not Value Then
                SetColumnValue(Columns.MediaDeAcessoSemEF, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.MediaDeAcessoSemEF, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' The property and the XML attribute are named Cei, while the database column is CEI; null
    ''' reads as False.
    ''' </summary>
    <XmlAttribute("Cei")> _
    Public Property Cei As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Cei)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Cei, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Cei, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CeiHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.Cei).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Cei)
            If Not Value Then
                SetColumnValue(Columns.Cei, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Cei, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when null.
    ''' </summary>
    <XmlAttribute("Despacho")> _
    Public Property Despacho As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Despacho)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Despacho, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Despacho, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DespachoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.Despacho).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Despacho)
            If Not Value Then
                SetColumnValue(Columns.Despacho, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Despacho, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Diploma text, passed through unchanged, up to 255 characters in the schema.
    ''' </summary>
    <XmlAttribute("NumeroDocumentoDiploma")> _
    Public Property NumeroDocumentoDiploma As string
        Get
            Return GetColumnValue(Of string)(Columns.NumeroDocumentoDiploma)
        End Get
        Set
            SetColumnValue(Columns.NumeroDocumentoDiploma, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Diploma text, passed through unchanged, up to 255 characters in the schema.
    ''' </summary>
    <XmlAttribute("CodigoDocumentoDiploma")> _
    Public Property CodigoDocumentoDiploma As string
        Get
            Return GetColumnValue(Of string)(Columns.CodigoDocumentoDiploma)
        End Get
        Set
            SetColumnValue(Columns.CodigoDocumentoDiploma, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Diploma text of up to 4000 characters in the schema, passed through unchanged.
    ''' </summary>
    <XmlAttribute("PasseJovemDiploma")> _
    Public Property PasseJovemDiploma As string
        Get
            Return GetColumnValue(Of string)(Columns.PasseJovemDiploma)
        End Get
        Set
            SetColumnValue(Columns.PasseJovemDiploma, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Certificate counterpart of NumeroDocumentoDiploma.
    ''' </summary>
    <XmlAttribute("NumeroDocumentoCertificado")> _
    Public Property NumeroDocumentoCertificado As string
        Get
            Return GetColumnValue(Of string)(Columns.NumeroDocumentoCertificado)
        End Get
        Set
            SetColumnValue(Columns.NumeroDocumentoCertificado, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Certificate counterpart of CodigoDocumentoDiploma.
    ''' </summary>
    <XmlAttribute("CodigoDocumentoCertificado")> _
    Public Property CodigoDocumentoCertificado As string
        Get
            Return GetColumnValue(Of string)(Columns.CodigoDocumentoCertificado)
        End Get
        Set
            SetColumnValue(Columns.CodigoDocumentoCertificado, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Certificate counterpart of PasseJovemDiploma, up to 4000 characters in the schema.
    ''' </summary>
    <XmlAttribute("PasseJovemCertificado")> _
    Public Property PasseJovemCertificado As string
        Get
            Return GetColumnValue(Of string)(Columns.PasseJovemCertificado)
        End Get
        Set
            SetColumnValue(Columns.PasseJovemCertificado, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Text column whose schema length is -1 rather than a positive number; the property applies no
    ''' limit of its own.
    ''' </summary>
    <XmlAttribute("AreaExperienciasDesenvolvidasPIT")> _
    Public Property AreaExperienciasDesenvolvidasPIT As string
        Get
            Return GetColumnValue(Of string)(Columns.AreaExperienciasDesenvolvidasPIT)
        End Get
        Set
            SetColumnValue(Columns.AreaExperienciasDesenvolvidasPIT, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Certificate text of up to 4000 characters in the schema.
    ''' </summary>
    <XmlAttribute("LinkCertificado")> _
    Public Property LinkCertificado As string
        Get
            Return GetColumnValue(Of string)(Columns.LinkCertificado)
        End Get
        Set
            SetColumnValue(Columns.LinkCertificado, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Diploma text of up to 4000 characters in the schema.
    ''' </summary>
    <XmlAttribute("LinkDiploma")> _
    Public Property LinkDiploma As string
        Get
            Return GetColumnValue(Of string)(Columns.LinkDiploma)
        End Get
        Set
            SetColumnValue(Columns.LinkDiploma, Value)
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when null.
    ''' </summary>
    <XmlAttribute("CertificadoDiplomaDL54")> _
    Public Property CertificadoDiplomaDL54 As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CertificadoDiplomaDL54)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CertificadoDiplomaDL54, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for CertificadoDiplomaDL54, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CertificadoDiplomaDL54HasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.CertificadoDiplomaDL54).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CertificadoDiplomaDL54)
            If Not Value Then
                SetColumnValue(Columns.CertificadoDiplomaDL54, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.CertificadoDiplomaDL54, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when null.
    ''' </summary>
    <XmlAttribute("MediaBloqueada")> _
    Public Property MediaBloqueada As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MediaBloqueada)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.MediaBloqueada, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for MediaBloqueada, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaBloqueadaHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.MediaBloqueada).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MediaBloqueada)
            If Not Value Then
                SetColumnValue(Columns.MediaBloqueada, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.MediaBloqueada, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean read as False when null.
    ''' </summary>
    <XmlAttribute("IgnorarExames")> _
    Public Property IgnorarExames As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IgnorarExames)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.IgnorarExames, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for IgnorarExames, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IgnorarExamesHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.IgnorarExames).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IgnorarExames)
            If Not Value Then
                SetColumnValue(Columns.IgnorarExames, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.IgnorarExames, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Int32 read as 0 when null. Code treating 0 as a meaningful Variante should check
    ''' VarianteHasValue first.
    ''' </summary>
    <XmlAttribute("Variante")> _
    Public Property Variante As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Variante)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Variante, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Variante; True on a null column writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VarianteHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Integer))(Columns.Variante).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Variante)
            If Not Value Then
                SetColumnValue(Columns.Variante, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.Variante, 0)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean for year label 10, read as False when null.
    ''' </summary>
    <XmlAttribute("EquivalenciaEstrangeira10Ano")> _
    Public Property EquivalenciaEstrangeira10Ano As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EquivalenciaEstrangeira10Ano)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.EquivalenciaEstrangeira10Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for EquivalenciaEstrangeira10Ano, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EquivalenciaEstrangeira10AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.EquivalenciaEstrangeira10Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EquivalenciaEstrangeira10Ano)
            If Not Value Then
                SetColumnValue(Columns.EquivalenciaEstrangeira10Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.EquivalenciaEstrangeira10Ano, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Boolean for year label 11, read as False when null.
    ''' </summary>
    <XmlAttribute("EquivalenciaEstrangeira11Ano")> _
    Public Property EquivalenciaEstrangeira11Ano As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EquivalenciaEstrangeira11Ano)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.EquivalenciaEstrangeira11Ano, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for EquivalenciaEstrangeira11Ano, same rules as the other Boolean flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EquivalenciaEstrangeira11AnoHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Boolean))(Columns.EquivalenciaEstrangeira11Ano).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EquivalenciaEstrangeira11Ano)
            If Not Value Then
                SetColumnValue(Columns.EquivalenciaEstrangeira11Ano, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.EquivalenciaEstrangeira11Ano, false)
            End If
        End Set
    End Property
          
    ''' <summary>
    ''' Nullable Double read as 0 when null.
    ''' </summary>
    <XmlAttribute("NotaEquivalenciaEstrangeira")> _
    Public Property NotaEquivalenciaEstrangeira As Double
        Get
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NotaEquivalenciaEstrangeira)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.NotaEquivalenciaEstrangeira, Value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for NotaEquivalenciaEstrangeira, the last column; True on a null column writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NotaEquivalenciaEstrangeiraHasValue() As Boolean
        Get
            return GetColumnValue(Of Nullable(Of Double))(Columns.NotaEquivalenciaEstrangeira).HasValue
        End Get
        Set        
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NotaEquivalenciaEstrangeira)
            If Not Value Then
                SetColumnValue(Columns.NotaEquivalenciaEstrangeira, nothing)
            ElseIf Value And Not prop.HasValue Then
                SetColumnValue(Columns.NotaEquivalenciaEstrangeira, 0)
            End If
        End Set
    End Property
    
#End Region

#Region "Shared Methods"
	
    '/// <summary>
    '/// Inserts a record, can be used with the Object Data Source
    '/// </summary>
    Public Shared Sub Insert( varFk_Aluno As Integer,varFk_NivelEscolar As Integer,varFk_Curriculo As Integer,varNomeCurriculo As String,varAnoLect10Ano As Integer,varAnoLect10AnoTexto As String,varAnoLect11Ano As Integer,varAnoLect11AnoTexto As String,varAnoLect12Ano As Integer,varAnoLect12AnoTexto As String,varRegistoManual As Boolean,varMedia As Double,varDataDiploma As DateTime,varTransita10Ano As Boolean,varTransita11Ano As Boolean,varTransita12Ano As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varMediaDeAcesso As Double,varEnsinoArticulado As Boolean,varActivo As Boolean,varLivro As String,varFolha As String,varPat As String,varFk_ProfessorOrientador As Integer,varProjecto As String,varDataProjecto As DateTime,varCodigoInternoCurso As Integer,varMediaSemEF As Double,varMediaDeAcessoSemEF As Double,varCei As Boolean,varDespacho As Boolean,varNumeroDocumentoDiploma As String,varCodigoDocumentoDiploma As String,varPasseJovemDiploma As String,varNumeroDocumentoCertificado As String,varCodigoDocumentoCertificado As String,varPasseJovemCertificado As String,varAreaExperienciasDesenvolvidasPIT As String,varLinkCertificado As String,varLinkDiploma As String,varCertificadoDiplomaDL54 As Boolean,varMediaBloqueada As Boolean,varIgnorarExames As Boolean,varVariante As Integer,varEquivalenciaEstrangeira10Ano As Boolean,varEquivalenciaEstrangeira11Ano As Boolean,varNotaEquivalenciaEstrangeira As Double)
        ' The parameterless constructor returns an object already marked new, with defaults
        ' applied. Every column except the identity key is then overwritten from the arguments, so
        ' only the key keeps its default and the database assigns the real one.
        Dim item As New HabilitacoesSecundario()
        
        ' Every parameter is a non-nullable value type or a String, so Insert stores 0, False or
        ' the given date in the nullable numeric, Boolean and date columns, never NULL. For
        ' example, passing 0 for varFk_Aluno writes 0. To insert a NULL, build the object directly
        ' and set the matching HasValue flag to False before saving.
        item.Fk_Aluno = varFk_Aluno
        
        item.Fk_NivelEscolar = varFk_NivelEscolar
        
        item.Fk_Curriculo = varFk_Curriculo
        
        item.NomeCurriculo = varNomeCurriculo
        
        item.AnoLect10Ano = varAnoLect10Ano
        
        item.AnoLect10AnoTexto = varAnoLect10AnoTexto
        
        item.AnoLect11Ano = varAnoLect11Ano
        
        item.AnoLect11AnoTexto = varAnoLect11AnoTexto
        
        item.AnoLect12Ano = varAnoLect12Ano
        
        item.AnoLect12AnoTexto = varAnoLect12AnoTexto
        
        item.RegistoManual = varRegistoManual
        
        item.Media = varMedia
        
        ' Dates are written exactly as passed. Nothing maps 1 January 1900 back to NULL, so
        ' round-tripping a value read from an unset row stores that date for real.
        item.DataDiploma = varDataDiploma
        
        item.Transita10Ano = varTransita10Ano
        
        item.Transita11Ano = varTransita11Ano
        
        item.Transita12Ano = varTransita12Ano
        
        ' The audit columns are ordinary arguments here, so whatever the caller passes for
        ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy is what gets written.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.MediaDeAcesso = varMediaDeAcesso
        
        item.EnsinoArticulado = varEnsinoArticulado
        
        item.Activo = varActivo
        
        item.Livro = varLivro
        
        item.Folha = varFolha
        
        item.Pat = varPat
        
        item.Fk_ProfessorOrientador = varFk_ProfessorOrientador
        
        item.Projecto = varProjecto
        
        item.DataProjecto = varDataProjecto
        
        item.CodigoInternoCurso = varCodigoInternoCurso
        
        item.MediaSemEF = varMediaSemEF
        
        item.MediaDeAcessoSemEF = varMediaDeAcessoSemEF
        
        item.Cei = varCei
        
        item.Despacho = varDespacho
        
        item.NumeroDocumentoDiploma = varNumeroDocumentoDiploma
        
        item.CodigoDocumentoDiploma = varCodigoDocumentoDiploma
        
        item.PasseJovemDiploma = varPasseJovemDiploma
        
        item.NumeroDocumentoCertificado = varNumeroDocumentoCertificado
        
        item.CodigoDocumentoCertificado = varCodigoDocumentoCertificado
        
        item.PasseJovemCertificado = varPasseJovemCertificado
        
        item.AreaExperienciasDesenvolvidasPIT = varAreaExperienciasDesenvolvidasPIT
        
        item.LinkCertificado = varLinkCertificado
        
        item.LinkDiploma = varLinkDiploma
        
        item.CertificadoDiplomaDL54 = varCertificadoDiplomaDL54
        
        item.MediaBloqueada = varMediaBloqueada
        
        item.IgnorarExames = varIgnorarExames
        
        item.Variante = varVariante
        
        item.EquivalenciaEstrangeira10Ano = varEquivalenciaEstrangeira10Ano
        
        item.EquivalenciaEstrangeira11Ano = varEquivalenciaEstrangeira11Ano
        
        item.NotaEquivalenciaEstrangeira = varNotaEquivalenciaEstrangeira
        
	    ' The user name handed to Save comes from the ASP.NET request user when a request context
	    ' exists, otherwise from the current thread's principal. The same method therefore serves
	    ' both web and non-web callers.
	    If (Not System.Web.HttpContext.Current Is Nothing) Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
	
    '/// <summary>
    '/// Updates a record, can be used with the Object Data Source
    '/// </summary>
    Public Shared Sub Update( varPk_HabilitacoesSecundario As Integer,varFk_Aluno As Integer,varFk_NivelEscolar As Integer,varFk_Curriculo As Integer,varNomeCurriculo As String,varAnoLect10Ano As Integer,varAnoLect10AnoTexto As String,varAnoLect11Ano As Integer,varAnoLect11AnoTexto As String,varAnoLect12Ano As Integer,varAnoLect12AnoTexto As String,varRegistoManual As Boolean,varMedia As Double,varDataDiploma As DateTime,varTransita10Ano As Boolean,varTransita11Ano As Boolean,varTransita12Ano As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varMediaDeAcesso As Double,varEnsinoArticulado As Boolean,varActivo As Boolean,varLivro As String,varFolha As String,varPat As String,varFk_ProfessorOrientador As Integer,varProjecto As String,varDataProjecto As DateTime,varCodigoInternoCurso As Integer,varMediaSemEF As Double,varMediaDeAcessoSemEF As Double,varCei As Boolean,varDespacho As Boolean,varNumeroDocumentoDiploma As String,varCodigoDocumentoDiploma As String,varPasseJovemDiploma As String,varNumeroDocumentoCertificado As String,varCodigoDocumentoCertificado As String,varPasseJovemCertificado As String,varAreaExperienciasDesenvolvidasPIT As String,varLinkCertificado As String,varLinkDiploma As String,varCertificadoDiplomaDL54 As Boolean,varMediaBloqueada As Boolean,varIgnorarExames As Boolean,varVariante As Integer,varEquivalenciaEstrangeira10Ano As Boolean,varEquivalenciaEstrangeira11Ano As Boolean,varNotaEquivalenciaEstrangeira As Double)
        ' Update never loads the existing row. It builds a fresh object, assigns the key and every
        ' column from the arguments, and then switches IsNew off before saving. Callers must
        ' therefore pass the current value of each column they do not mean to change; anything
        ' else is written over.
        Dim item As New HabilitacoesSecundario()
        
        ' Only Update sets the key, and this value chooses which row Save writes to.
        item.Pk_HabilitacoesSecundario = varPk_HabilitacoesSecundario
        
        item.Fk_Aluno = varFk_Aluno
        
        item.Fk_NivelEscolar = varFk_NivelEscolar
        
        item.Fk_Curriculo = varFk_Curriculo
        
        item.NomeCurriculo = varNomeCurriculo
        
        item.AnoLect10Ano = varAnoLect10Ano
        
        item.AnoLect10AnoTexto = varAnoLect10AnoTexto
        
        item.AnoLect11Ano = varAnoLect11Ano
        
        item.AnoLect11AnoTexto = varAnoLect11AnoTexto
        
        item.AnoLect12Ano = varAnoLect12Ano
        
        item.AnoLect12AnoTexto = varAnoLect12AnoTexto
        
        item.RegistoManual = varRegistoManual
        
        item.Media = varMedia
        
        item.DataDiploma = varDataDiploma
        
        item.Transita10Ano = varTransita10Ano
        
        item.Transita11Ano = varTransita11Ano
        
        item.Transita12Ano = varTransita12Ano
        
        ' The creation columns are written too, so values passed here replace the stored creation
        ' details of the row.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.MediaDeAcesso = varMediaDeAcesso
        
        item.EnsinoArticulado = varEnsinoArticulado
        
        item.Activo = varActivo
        
        item.Livro = varLivro
        
        item.Folha = varFolha
        
        item.Pat = varPat
        
        item.Fk_ProfessorOrientador = varFk_ProfessorOrientador
        
        item.Projecto = varProjecto
        
        item.DataProjecto = varDataProjecto
        
        item.CodigoInternoCurso = varCodigoInternoCurso
        
        item.MediaSemEF = varMediaSemEF
        
        item.MediaDeAcessoSemEF = varMediaDeAcessoSemEF
        
        item.Cei = varCei
        
        item.Despacho = varDespacho
        
        item.NumeroDocumentoDiploma = varNumeroDocumentoDiploma
        
        item.CodigoDocumentoDiploma = varCodigoDocumentoDiploma
        
        item.PasseJovemDiploma = varPasseJovemDiploma
        
        item.NumeroDocumentoCertificado = varNumeroDocumentoCertificado
        
        item.CodigoDocumentoCertificado = varCodigoDocumentoCertificado
        
        item.PasseJovemCertificado = varPasseJovemCertificado
        
        item.AreaExperienciasDesenvolvidasPIT = varAreaExperienciasDesenvolvidasPIT
        
        item.LinkCertificado = varLinkCertificado
        
        item.LinkDiploma = varLinkDiploma
        
        item.CertificadoDiplomaDL54 = varCertificadoDiplomaDL54
        
        item.MediaBloqueada = varMediaBloqueada
        
        item.IgnorarExames = varIgnorarExames
        
        item.Variante = varVariante
        
        item.EquivalenciaEstrangeira10Ano = varEquivalenciaEstrangeira10Ano
        
        item.EquivalenciaEstrangeira11Ano = varEquivalenciaEstrangeira11Ano
        
        item.NotaEquivalenciaEstrangeira = varNotaEquivalenciaEstrangeira
        
        ' This must follow the constructor, because the constructor's MarkNew left the object
        ' flagged as new. Without this line Save would take the insert path for a row that already
        ' exists.
        item.IsNew = False
        ' Same user-name choice as Insert: the request user under ASP.NET, otherwise the thread
        ' principal.
        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed accessor returns the schema column at a fixed position, not by name, so the index
    ''' must match the Add order in GetTableSchema. Reading any of them goes through Schema, which
    ''' builds the definition on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_HabilitacoesSecundarioColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the primary key column.
            Return Schema.Columns(0)
        End Get
    End Property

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

    Public Shared ReadOnly Property AnoLect10AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect10AnoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect11AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect11AnoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect12AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLect12AnoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Index 13 is DataDiploma, the first DateTime column in the Add order.
    ''' </summary>
    Public Shared ReadOnly Property DataDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Transita10AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Transita11AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Transita12AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 17 to 20 are the audit columns, in the order CreatedOn, CreatedBy, ModifiedOn,
    ''' ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property MediaDeAcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property EnsinoArticuladoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property LivroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property FolhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    ''' <summary>
    ''' Index 26 is the column stored as PAT.
    ''' </summary>
    Public Shared ReadOnly Property PatColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorOrientadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property DataProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoInternoCursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property MediaSemEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property MediaDeAcessoSemEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    ''' <summary>
    ''' Index 33 is the column stored as CEI.
    ''' </summary>
    Public Shared ReadOnly Property CeiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property DespachoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocumentoDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoDocumentoDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property PasseJovemDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocumentoCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoDocumentoCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property PasseJovemCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    ''' <summary>
    ''' Index 41 is the column declared with MaxLength -1.
    ''' </summary>
    Public Shared ReadOnly Property AreaExperienciasDesenvolvidasPITColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property LinkCertificadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property LinkDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property CertificadoDiplomaDL54Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property MediaBloqueadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property

    Public Shared ReadOnly Property IgnorarExamesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property

    Public Shared ReadOnly Property VarianteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property

    Public Shared ReadOnly Property EquivalenciaEstrangeira10AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property

    Public Shared ReadOnly Property EquivalenciaEstrangeira11AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property

    ''' <summary>
    ''' Index 50 is the last column; a column appended to GetTableSchema would take index 51 and
    ''' need an accessor of its own.
    ''' </summary>
    Public Shared ReadOnly Property NotaEquivalenciaEstrangeiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property

#End Region

#Region "Columns Struct"
''' <summary>
''' Holds the database column names that every property getter and setter uses as keys, and that
''' callers pass to the name-and-value constructor. Each string must equal the ColumnName set in
''' GetTableSchema exactly as spelled there, PAT and CEI included.
''' </summary>
Public Structure Columns
     
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and every name below
        ''' is Shared. This field is what lets the structure compile.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Field names and stored strings can differ in case, as with Pk_ against PK_ and the FK_
        ''' names that follow. The string is what reaches the schema and the database.
        ''' </summary>
        Public Shared  Pk_HabilitacoesSecundario As String = "PK_HabilitacoesSecundario"
        Public Shared  Fk_Aluno As String = "FK_Aluno"
        Public Shared  Fk_NivelEscolar As String = "FK_NivelEscolar"
        Public Shared  Fk_Curriculo As String = "FK_Curriculo"
        Public Shared  NomeCurriculo As String = "NomeCurriculo"
        Public Shared  AnoLect10Ano As String = "AnoLect10Ano"
        Public Shared  AnoLect10AnoTexto As String = "AnoLect10AnoTexto"
        Public Shared  AnoLect11Ano As String = "AnoLect11Ano"
        Public Shared  AnoLect11AnoTexto As String = "AnoLect11AnoTexto"
        Public Shared  AnoLect12Ano As String = "AnoLect12Ano"
        Public Shared  AnoLect12AnoTexto As String = "AnoLect12AnoTexto"
        Public Shared  RegistoManual As String = "RegistoManual"
        Public Shared  Media As String = "Media"
        Public Shared  DataDiploma As String = "DataDiploma"
        Public Shared  Transita10Ano As String = "Transita10Ano"
        Public Shared  Transita11Ano As String = "Transita11Ano"
        Public Shared  Transita12Ano As String = "Transita12Ano"
        Public Shared  CreatedOn As String = "CreatedOn"
        Public Shared  CreatedBy As String = "CreatedBy"
        Public Shared  ModifiedOn As String = "ModifiedOn"
        Public Shared  ModifiedBy As String = "ModifiedBy"
        Public Shared  MediaDeAcesso As String = "MediaDeAcesso"
        Public Shared  EnsinoArticulado As String = "EnsinoArticulado"
        Public Shared  Activo As String = "Activo"
        Public Shared  Livro As String = "Livro"
        Public Shared  Folha As String = "Folha"
        ''' <summary>
        ''' The field is Pat but the stored name is PAT, matching the schema column.
        ''' </summary>
        Public Shared  Pat As String = "PAT"
        Public Shared  Fk_ProfessorOrientador As String = "FK_ProfessorOrientador"
        Public Shared  Projecto As String = "Projecto"
        Public Shared  DataProjecto As String = "DataProjecto"
        Public Shared  CodigoInternoCurso As String = "CodigoInternoCurso"
        Public Shared  MediaSemEF As String = "MediaSemEF"
        Public Shared  MediaDeAcessoSemEF As String = "MediaDeAcessoSemEF"
        ''' <summary>
        ''' The field is Cei but the stored name is CEI, matching the schema column.
        ''' </summary>
        Public Shared  Cei As String = "CEI"
        Public Shared  Despacho As String = "Despacho"
        Public Shared  NumeroDocumentoDiploma As String = "NumeroDocumentoDiploma"
        Public Shared  CodigoDocumentoDiploma As String = "CodigoDocumentoDiploma"
        Public Shared  PasseJovemDiploma As String = "PasseJovemDiploma"
        Public Shared  NumeroDocumentoCertificado As String = "NumeroDocumentoCertificado"
        Public Shared  CodigoDocumentoCertificado As String = "CodigoDocumentoCertificado"
        Public Shared  PasseJovemCertificado As String = "PasseJovemCertificado"
        Public Shared  AreaExperienciasDesenvolvidasPIT As String = "AreaExperienciasDesenvolvidasPIT"
        Public Shared  LinkCertificado As String = "LinkCertificado"
        Public Shared  LinkDiploma As String = "LinkDiploma"
        Public Shared  CertificadoDiplomaDL54 As String = "CertificadoDiplomaDL54"
        Public Shared  MediaBloqueada As String = "MediaBloqueada"
        Public Shared  IgnorarExames As String = "IgnorarExames"
        Public Shared  Variante As String = "Variante"
        Public Shared  EquivalenciaEstrangeira10Ano As String = "EquivalenciaEstrangeira10Ano"
        Public Shared  EquivalenciaEstrangeira11Ano As String = "EquivalenciaEstrangeira11Ano"
        ''' <summary>
        ''' Last name in the set; a new column needs an entry here as well as a schema column, a
        ''' property and a typed accessor.
        ''' </summary>
        Public Shared  NotaEquivalenciaEstrangeira As String = "NotaEquivalenciaEstrangeira"


    End Structure

#End Region    


End Class
End Namespace
