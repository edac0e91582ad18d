' Maps one row of the D_RenovacaoMatriculaVocPro table, reached through the
' SubSonicProviderIdentificacao data provider, onto a SubSonic ActiveRecord object. The table's 26
' column definitions are built once into a shared schema. Every constructor, the Schema property,
' CreateQuery and the index-based column accessors depend on that schema, so it must be set up
' before any column is read or written. Typed properties convert nullable database values into
' plain .NET values, and each nullable non-string column is paired with a HasValue flag that tells
' NULL apart from the fallback value. Shared Insert and Update helpers fill a fresh record from
' their arguments and save it under the name of the current web or thread user.
Imports SubSonic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' This is an ActiveRecord class which wraps the D_RenovacaoMatriculaVocPro table.
''' </summary>
<Serializable> _
Partial Public Class RenovacaoMatriculaVocPro
    Inherits ActiveRecord(Of RenovacaoMatriculaVocPro)
    
    

#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates a blank record for insertion. The schema is ensured first, then SetDefaults fills in
    ''' starting values, and MarkNew then flags the object so that a later Save inserts a row
    ''' instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
		InitSetDefaults()
		MarkNew()
    End Sub
	
	''' <summary>
	''' Alternative blank-record constructor. With useDatabaseDefaults True, the base class
	''' ForceDefaults step replaces SetDefaults. With False, no defaults method is called here at
	''' all. In both cases the schema is ensured first and the object is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		' InitSetDefaults is deliberately not called on either branch, so this constructor never
		' runs SetDefaults.
		If useDatabaseDefaults
			ForceDefaults()
		End If
		MarkNew()
	End Sub

	''' <summary>
	''' Single point through which the parameterless, key and column/value constructors apply the
	''' base class defaults. New(Boolean) bypasses it.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
    
    ''' <summary>
    ''' Loads an existing row by its primary key value. Defaults are applied before LoadByKey, so
    ''' loaded values replace the defaults rather than the other way round. MarkNew is not called
    ''' here, unlike the blank-record constructors.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByKey(keyID)
    End Sub
	 
    ''' <summary>
    ''' Loads a row matched on one column. Pass a name from the Columns structure, such as
    ''' Columns.Fk_Aluno, which holds "FK_Aluno". Those strings equal the ColumnName values
    ''' registered in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Runs first in every constructor and in the Schema property. It only delegates to
    ''' GetTableSchema, whose IsSchemaInitialized guard means that after the first build, a call
    ''' does nothing beyond checking that flag.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
       GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazy accessor for the shared table definition. The first read, while BaseSchema is still
	''' Nothing, builds it, and later reads return the same object. Every *Column accessor and
	''' CreateQuery go through this property, so they work before any instance has been constructed.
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
    ''' Builds the column list only while IsSchemaInitialized is false. It publishes the finished
    ''' table in two places: in BaseSchema for this class, and in the provider's schema registry
    ''' under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As New TableSchema.Table("D_RenovacaoMatriculaVocPro", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' The collection starts empty. The order of the Add calls below fixes each column's
            ' index, and the *Column accessors further down read columns by that position.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Places the table in the dbo schema, SQL Server's default owner schema.
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkRenovacaoMatriculaVocPro As New TableSchema.TableColumn(schema)
            ' Index 0 is the integer key column.
            colvarPkRenovacaoMatriculaVocPro.ColumnName = "PK_RenovacaoMatriculaVocPro"
            colvarPkRenovacaoMatriculaVocPro.DataType = DbType.Int32
            colvarPkRenovacaoMatriculaVocPro.MaxLength = 0
            ' The database assigns this value, which is why Insert never sets
            ' Pk_RenovacaoMatriculaVocPro.
            colvarPkRenovacaoMatriculaVocPro.AutoIncrement = True
            colvarPkRenovacaoMatriculaVocPro.IsNullable = False
            ' This is the only column marked as primary key. New(keyID) matches against it through
            ' LoadByKey.
            colvarPkRenovacaoMatriculaVocPro.IsPrimaryKey = True
            colvarPkRenovacaoMatriculaVocPro.IsForeignKey = False
            colvarPkRenovacaoMatriculaVocPro.IsReadOnly = False
            
            schema.Columns.Add(colvarPkRenovacaoMatriculaVocPro)
            
            ' Index 1. IsForeignKey stays False despite the FK prefix, as it does for
            ' FK_TurmaDestino at index 4, so the schema records no relationship for either column.
            Dim colvarFkAluno As New TableSchema.TableColumn(schema)
            colvarFkAluno.ColumnName = "FK_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            ' Every column after the key is nullable. For this reason each non-string property
            ' below has a HasValue companion, while the key property reads its value directly.
            colvarFkAluno.IsNullable = True
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            
            schema.Columns.Add(colvarFkAluno)
            
            ' Index 2 is a nullable integer.
            Dim colvarAnoLetivo As New TableSchema.TableColumn(schema)
            colvarAnoLetivo.ColumnName = "AnoLetivo"
            colvarAnoLetivo.DataType = DbType.Int32
            colvarAnoLetivo.MaxLength = 0
            colvarAnoLetivo.AutoIncrement = False
            colvarAnoLetivo.IsNullable = True
            colvarAnoLetivo.IsPrimaryKey = False
            colvarAnoLetivo.IsForeignKey = False
            colvarAnoLetivo.IsReadOnly = False
            
            schema.Columns.Add(colvarAnoLetivo)
            
            ' Index 3 is a text column.
            Dim colvarCurso As New TableSchema.TableColumn(schema)
            colvarCurso.ColumnName = "Curso"
            ' AnsiString maps to non-Unicode varchar parameters. MaxLength gives the declared
            ' character size, here 500.
            colvarCurso.DataType = DbType.AnsiString
            colvarCurso.MaxLength = 500
            colvarCurso.AutoIncrement = False
            colvarCurso.IsNullable = True
            colvarCurso.IsPrimaryKey = False
            colvarCurso.IsForeignKey = False
            colvarCurso.IsReadOnly = False
            
            schema.Columns.Add(colvarCurso)
            
            ' Index 4 is a nullable integer, with no relationship declared (see index 1).
            Dim colvarFkTurmaDestino As New TableSchema.TableColumn(schema)
            colvarFkTurmaDestino.ColumnName = "FK_TurmaDestino"
            colvarFkTurmaDestino.DataType = DbType.Int32
            colvarFkTurmaDestino.MaxLength = 0
            colvarFkTurmaDestino.AutoIncrement = False
            colvarFkTurmaDestino.IsNullable = True
            colvarFkTurmaDestino.IsPrimaryKey = False
            colvarFkTurmaDestino.IsForeignKey = False
            colvarFkTurmaDestino.IsReadOnly = False
            
            schema.Columns.Add(colvarFkTurmaDestino)
            
            ' Index 5 is the only Boolean column. Its property falls back to False when the column
            ' is NULL.
            Dim colvarProfissional As New TableSchema.TableColumn(schema)
            colvarProfissional.ColumnName = "Profissional"
            colvarProfissional.DataType = DbType.Boolean
            colvarProfissional.MaxLength = 0
            colvarProfissional.AutoIncrement = False
            colvarProfissional.IsNullable = True
            colvarProfissional.IsPrimaryKey = False
            colvarProfissional.IsForeignKey = False
            colvarProfissional.IsReadOnly = False
            
            schema.Columns.Add(colvarProfissional)
            
            ' Index 6 is the widest text column.
            Dim colvarObservacoes As New TableSchema.TableColumn(schema)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            ' 8000 is the largest fixed size a varchar column can declare in SQL Server, short of
            ' max.
            colvarObservacoes.MaxLength = 8000
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False
            
            schema.Columns.Add(colvarObservacoes)
            
            ' Index 7 is a nullable integer.
            Dim colvarTipoEE As New TableSchema.TableColumn(schema)
            colvarTipoEE.ColumnName = "TipoEE"
            colvarTipoEE.DataType = DbType.Int32
            colvarTipoEE.MaxLength = 0
            colvarTipoEE.AutoIncrement = False
            colvarTipoEE.IsNullable = True
            colvarTipoEE.IsPrimaryKey = False
            colvarTipoEE.IsForeignKey = False
            colvarTipoEE.IsReadOnly = False
            
            schema.Columns.Add(colvarTipoEE)
            
            ' Indexes 8 to 12 are five text columns, with MaxLength 500, 50, 50, 500 and 500 in
            ' that order.
            Dim colvarNomeEE As New TableSchema.TableColumn(schema)
            colvarNomeEE.ColumnName = "NomeEE"
            colvarNomeEE.DataType = DbType.AnsiString
            colvarNomeEE.MaxLength = 500
            colvarNomeEE.AutoIncrement = False
            colvarNomeEE.IsNullable = True
            colvarNomeEE.IsPrimaryKey = False
            colvarNomeEE.IsForeignKey = False
            colvarNomeEE.IsReadOnly = False
            
            schema.Columns.Add(colvarNomeEE)
            
            Dim colvarTelefoneEE As New TableSchema.TableColumn(schema)
            colvarTelefoneEE.ColumnName = "TelefoneEE"
            colvarTelefoneEE.DataType = DbType.AnsiString
            colvarTelefoneEE.MaxLength = 50
            colvarTelefoneEE.AutoIncrement = False
            colvarTelefoneEE.IsNullable = True
            colvarTelefoneEE.IsPrimaryKey = False
            colvarTelefoneEE.IsForeignKey = False
            colvarTelefoneEE.IsReadOnly = False
            
            schema.Columns.Add(colvarTelefoneEE)
            
            Dim colvarCodPostalEE As New TableSchema.TableColumn(schema)
            colvarCodPostalEE.ColumnName = "CodPostalEE"
            colvarCodPostalEE.DataType = DbType.AnsiString
            colvarCodPostalEE.MaxLength = 50
            colvarCodPostalEE.AutoIncrement = False
            colvarCodPostalEE.IsNullable = True
            colvarCodPostalEE.IsPrimaryKey = False
            colvarCodPostalEE.IsForeignKey = False
            colvarCodPostalEE.IsReadOnly = False
            
            schema.Columns.Add(colvarCodPostalEE)
            
            Dim colvarMoradaEE As New TableSchema.TableColumn(schema)
            colvarMoradaEE.ColumnName = "MoradaEE"
            colvarMoradaEE.DataType = DbType.AnsiString
            colvarMoradaEE.MaxLength = 500
            colvarMoradaEE.AutoIncrement = False
            colvarMoradaEE.IsNullable = True
            colvarMoradaEE.IsPrimaryKey = False
            colvarMoradaEE.IsForeignKey = False
            colvarMoradaEE.IsReadOnly = False
            
            schema.Columns.Add(colvarMoradaEE)
            
            Dim colvarLocalidadeEE As New TableSchema.TableColumn(schema)
            colvarLocalidadeEE.ColumnName = "LocalidadeEE"
            colvarLocalidadeEE.DataType = DbType.AnsiString
            colvarLocalidadeEE.MaxLength = 500
            colvarLocalidadeEE.AutoIncrement = False
            colvarLocalidadeEE.IsNullable = True
            colvarLocalidadeEE.IsPrimaryKey = False
            colvarLocalidadeEE.IsForeignKey = False
            colvarLocalidadeEE.IsReadOnly = False
            
            schema.Columns.Add(colvarLocalidadeEE)
            
            ' Indexes 13 to 18 are three pairs of a nullable DateTime and a 250-character text
            ' column: CreatedOn/CreatedBy, ModifiedOn/ModifiedBy and DeletedOn/DeletedBy.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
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
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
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
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarDeletedBy)
            
            ' Index 19 is a nullable integer, followed at index 20 by a 500-character text column.
            Dim colvarEMRStatus As New TableSchema.TableColumn(schema)
            colvarEMRStatus.ColumnName = "EMRStatus"
            colvarEMRStatus.DataType = DbType.Int32
            colvarEMRStatus.MaxLength = 0
            colvarEMRStatus.AutoIncrement = False
            colvarEMRStatus.IsNullable = True
            colvarEMRStatus.IsPrimaryKey = False
            colvarEMRStatus.IsForeignKey = False
            colvarEMRStatus.IsReadOnly = False
            
            schema.Columns.Add(colvarEMRStatus)
            
            Dim colvarEMRDescricao As New TableSchema.TableColumn(schema)
            colvarEMRDescricao.ColumnName = "EMRDescricao"
            colvarEMRDescricao.DataType = DbType.AnsiString
            colvarEMRDescricao.MaxLength = 500
            colvarEMRDescricao.AutoIncrement = False
            colvarEMRDescricao.IsNullable = True
            colvarEMRDescricao.IsPrimaryKey = False
            colvarEMRDescricao.IsForeignKey = False
            colvarEMRDescricao.IsReadOnly = False
            
            schema.Columns.Add(colvarEMRDescricao)
            
            ' Index 21 is a 255-character text column.
            Dim colvarTelemovel As New TableSchema.TableColumn(schema)
            colvarTelemovel.ColumnName = "Telemovel"
            colvarTelemovel.DataType = DbType.AnsiString
            colvarTelemovel.MaxLength = 255
            colvarTelemovel.AutoIncrement = False
            colvarTelemovel.IsNullable = True
            colvarTelemovel.IsPrimaryKey = False
            colvarTelemovel.IsForeignKey = False
            colvarTelemovel.IsReadOnly = False
            
            schema.Columns.Add(colvarTelemovel)
            
            ' Index 22 is a nullable integer, and index 23 that follows is 255-character text.
            Dim colvarIdTipoIdentificacao As New TableSchema.TableColumn(schema)
            colvarIdTipoIdentificacao.ColumnName = "IdTipoIdentificacao"
            colvarIdTipoIdentificacao.DataType = DbType.Int32
            colvarIdTipoIdentificacao.MaxLength = 0
            colvarIdTipoIdentificacao.AutoIncrement = False
            colvarIdTipoIdentificacao.IsNullable = True
            colvarIdTipoIdentificacao.IsPrimaryKey = False
            colvarIdTipoIdentificacao.IsForeignKey = False
            colvarIdTipoIdentificacao.IsReadOnly = False
            
            schema.Columns.Add(colvarIdTipoIdentificacao)
            
            Dim colvarNumIdentificacao As New TableSchema.TableColumn(schema)
            colvarNumIdentificacao.ColumnName = "NumIdentificacao"
            colvarNumIdentificacao.DataType = DbType.AnsiString
            colvarNumIdentificacao.MaxLength = 255
            colvarNumIdentificacao.AutoIncrement = False
            colvarNumIdentificacao.IsNullable = True
            colvarNumIdentificacao.IsPrimaryKey = False
            colvarNumIdentificacao.IsForeignKey = False
            colvarNumIdentificacao.IsReadOnly = False
            
            schema.Columns.Add(colvarNumIdentificacao)
            
            ' Index 24 is the last DateTime column. It uses the same fallback-date handling as the
            ' three date columns above.
            Dim colvarDataNascimento As New TableSchema.TableColumn(schema)
            colvarDataNascimento.ColumnName = "DataNascimento"
            colvarDataNascimento.DataType = DbType.DateTime
            colvarDataNascimento.MaxLength = 0
            colvarDataNascimento.AutoIncrement = False
            colvarDataNascimento.IsNullable = True
            colvarDataNascimento.IsPrimaryKey = False
            colvarDataNascimento.IsForeignKey = False
            colvarDataNascimento.IsReadOnly = False
            
            schema.Columns.Add(colvarDataNascimento)
            
            ' Index 25 is the final column, so SexoColumn reads Schema.Columns(25).
            Dim colvarSexo As New TableSchema.TableColumn(schema)
            colvarSexo.ColumnName = "Sexo"
            colvarSexo.DataType = DbType.AnsiString
            colvarSexo.MaxLength = 255
            colvarSexo.AutoIncrement = False
            colvarSexo.IsNullable = True
            colvarSexo.IsPrimaryKey = False
            colvarSexo.IsForeignKey = False
            colvarSexo.IsReadOnly = False
            
            schema.Columns.Add(colvarSexo)
            
            ' Assigned only after all 26 Add calls, so this method never hands BaseSchema a partly
            ' built column list.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_RenovacaoMatriculaVocPro",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Starts a SubSonic Query against this table. Reading Schema here builds the definition on
    ''' first use, so no instance is needed beforehand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region
    
#Region "Props"
  
    ''' <summary>
    ''' The key is read as a plain Integer with no NULL fallback, because its column is the one
    ''' non-nullable column. Update sets it so that the save targets an existing row. The XML
    ''' attribute name follows the property spelling, "Pk_…", not the database "PK_…".
    ''' </summary>
    <XmlAttribute("Pk_RenovacaoMatriculaVocPro")> Public Property Pk_RenovacaoMatriculaVocPro As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RenovacaoMatriculaVocPro)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_RenovacaoMatriculaVocPro, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Reads go through Nullable(Of Integer). A NULL column reads as 0, so 0 alone cannot tell a
    ''' stored zero from NULL; use Fk_AlunoHasValue for that. The setter always stores a concrete
    ''' integer and never NULL.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> Public Property Fk_Aluno As Integer
        Get
            Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not colValue.HasValue Then
                Return 0
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property
    ''' <summary>
    ''' Reports whether FK_Aluno holds a value. Setting False writes NULL. Setting True on a NULL
    ''' column writes 0, and setting True when a value already exists leaves it unchanged. For
    ''' example, NULL followed by Fk_AlunoHasValue = True gives Fk_Aluno 0 with HasValue True. The
    ''' flag is excluded from XML, so the serialized form cannot separate NULL from 0.
    ''' </summary>
    <XmlIgnore()> Public Property Fk_AlunoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing) Then
                SetColumnValue(Columns.Fk_Aluno,CType(0, Integer))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' Uses the same NULL-to-0 pattern as Fk_Aluno. A NULL year reads as 0, so check
    ''' AnoLetivoHasValue before treating 0 as a real year.
    ''' </summary>
    <XmlAttribute("AnoLetivo")> Public Property AnoLetivo As Integer
        Get
            Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo)
            If Not colValue.HasValue Then
                Return 0
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.AnoLetivo, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for AnoLetivo, with the same three cases as Fk_AlunoHasValue: False clears
    ''' the column, True on NULL writes 0, and True on a value does nothing.
    ''' </summary>
    <XmlIgnore()> Public Property AnoLetivoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.AnoLetivo, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo) Is Nothing) Then
                SetColumnValue(Columns.AnoLetivo,CType(0, Integer))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' Text columns have no HasValue partner. The value from GetColumnValue is returned as is, with
    ''' no fallback substituted, unlike the value-typed properties.
    ''' </summary>
    <XmlAttribute("Curso")> Public Property Curso As String
        Get
            Return GetColumnValue(Of String)(Columns.Curso)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Curso, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same NULL-to-0 reading as Fk_Aluno, for the destination column at index 4.
    ''' </summary>
    <XmlAttribute("Fk_TurmaDestino")> Public Property Fk_TurmaDestino As Integer
        Get
            Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaDestino)
            If Not colValue.HasValue Then
                Return 0
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_TurmaDestino, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for Fk_TurmaDestino. Turning it on over NULL stores 0.
    ''' </summary>
    <XmlIgnore()> Public Property Fk_TurmaDestinoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaDestino) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_TurmaDestino, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaDestino) Is Nothing) Then
                SetColumnValue(Columns.Fk_TurmaDestino,CType(0, Integer))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' NULL reads as False, which looks the same as a stored False unless ProfissionalHasValue is
    ''' checked.
    ''' </summary>
    <XmlAttribute("Profissional")> Public Property Profissional As Boolean
        Get
            Dim colValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional)
            If Not colValue.HasValue Then
                Return False
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Profissional, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this flag True on a NULL column writes False. Turning the flag on therefore makes
    ''' the column non-NULL but does not make Profissional True.
    ''' </summary>
    <XmlIgnore()> Public Property ProfissionalHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Profissional, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional) Is Nothing) Then
                SetColumnValue(Columns.Profissional,CType(False, Boolean))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' Backed by the 8000-character column at index 6.
    ''' </summary>
    <XmlAttribute("Observacoes")> Public Property Observacoes As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same NULL-to-0 reading as the other integer columns.
    ''' </summary>
    <XmlAttribute("TipoEE")> Public Property TipoEE As Integer
        Get
            Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TipoEE)
            If Not colValue.HasValue Then
                Return 0
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.TipoEE, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TipoEE. True over NULL stores 0.
    ''' </summary>
    <XmlIgnore()> Public Property TipoEEHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.TipoEE) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoEE, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Integer))(Columns.TipoEE) Is Nothing) Then
                SetColumnValue(Columns.TipoEE,CType(0, Integer))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' Indexes 8 to 12 are plain text properties that pass values straight through in both
    ''' directions.
    ''' </summary>
    <XmlAttribute("NomeEE")> Public Property NomeEE As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEE)
        End Get
        Set(value As String)
            SetColumnValue(Columns.NomeEE, value)
        End Set
    End Property
  
    <XmlAttribute("TelefoneEE")> Public Property TelefoneEE As String
        Get
            Return GetColumnValue(Of String)(Columns.TelefoneEE)
        End Get
        Set(value As String)
            SetColumnValue(Columns.TelefoneEE, value)
        End Set
    End Property
  
    <XmlAttribute("CodPostalEE")> Public Property CodPostalEE As String
        Get
            Return GetColumnValue(Of String)(Columns.CodPostalEE)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CodPostalEE, value)
        End Set
    End Property
  
    <XmlAttribute("MoradaEE")> Public Property MoradaEE As String
        Get
            Return GetColumnValue(Of String)(Columns.MoradaEE)
        End Get
        Set(value As String)
            SetColumnValue(Columns.MoradaEE, value)
        End Set
    End Property
  
    <XmlAttribute("LocalidadeEE")> Public Property LocalidadeEE As String
        Get
            Return GetColumnValue(Of String)(Columns.LocalidadeEE)
        End Get
        Set(value As String)
            SetColumnValue(Columns.LocalidadeEE, value)
        End Set
    End Property
  
    ''' <summary>
    ''' A NULL column reads as the fixed fallback DateTime built here, not DateTime.MinValue. Code
    ''' that looks for a missing date must compare against that same value or use CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> Public Property CreatedOn As DateTime
        Get
            Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a NULL column stores the getter's fallback date as a real value. CreatedOn
    ''' then returns the same date it showed for NULL, and only this flag changes from False to
    ''' True.
    ''' </summary>
    <XmlIgnore()> Public Property CreatedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing) Then
                SetColumnValue(Columns.CreatedOn,CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' 250-character text at index 14. It is written only when assigned here or through Insert and
    ''' Update; nothing in this class fills it automatically.
    ''' </summary>
    <XmlAttribute("CreatedBy")> Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same fallback-date reading as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> Public Property ModifiedOn As DateTime
        Get
            Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ModifiedOn, following the CreatedOnHasValue rules.
    ''' </summary>
    <XmlIgnore()> Public Property ModifiedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing) Then
                SetColumnValue(Columns.ModifiedOn,CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property
  
    <XmlAttribute("ModifiedBy")> Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same fallback-date reading. A NULL DeletedOn and a stored fallback date look identical
    ''' through this getter.
    ''' </summary>
    <XmlAttribute("DeletedOn")> Public Property DeletedOn As DateTime
        Get
            Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for DeletedOn. It is the only way through this class to tell NULL from the
    ''' fallback date.
    ''' </summary>
    <XmlIgnore()> Public Property DeletedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing) Then
                SetColumnValue(Columns.DeletedOn,CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property
  
    <XmlAttribute("DeletedBy")> Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same NULL-to-0 reading as the other integer columns.
    ''' </summary>
    <XmlAttribute("EMRStatus")> Public Property EMRStatus As Integer
        Get
            Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.EMRStatus)
            If Not colValue.HasValue Then
                Return 0
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.EMRStatus, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for EMRStatus. True over NULL stores 0.
    ''' </summary>
    <XmlIgnore()> Public Property EMRStatusHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.EMRStatus) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.EMRStatus, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Integer))(Columns.EMRStatus) Is Nothing) Then
                SetColumnValue(Columns.EMRStatus,CType(0, Integer))
            End If
        End Set
    End Property
  
    <XmlAttribute("EMRDescricao")> Public Property EMRDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.EMRDescricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.EMRDescricao, value)
        End Set
    End Property
  
    <XmlAttribute("Telemovel")> Public Property Telemovel As String
        Get
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same NULL-to-0 reading as the other integer columns.
    ''' </summary>
    <XmlAttribute("IdTipoIdentificacao")> Public Property IdTipoIdentificacao As Integer
        Get
            Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IdTipoIdentificacao)
            If Not colValue.HasValue Then
                Return 0
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.IdTipoIdentificacao, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for IdTipoIdentificacao. True over NULL stores 0.
    ''' </summary>
    <XmlIgnore()> Public Property IdTipoIdentificacaoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.IdTipoIdentificacao) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IdTipoIdentificacao, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of Integer))(Columns.IdTipoIdentificacao) Is Nothing) Then
                SetColumnValue(Columns.IdTipoIdentificacao,CType(0, Integer))
            End If
        End Set
    End Property
  
    <XmlAttribute("NumIdentificacao")> Public Property NumIdentificacao As String
        Get
            Return GetColumnValue(Of String)(Columns.NumIdentificacao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.NumIdentificacao, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Fallback-date reading, as with CreatedOn. A NULL birth date therefore surfaces as the fixed
    ''' fallback DateTime.
    ''' </summary>
    <XmlAttribute("DataNascimento")> Public Property DataNascimento As DateTime
        Get
            Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataNascimento)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return colValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataNascimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for DataNascimento, with the same three cases as CreatedOnHasValue.
    ''' </summary>
    <XmlIgnore()> Public Property DataNascimentoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataNascimento) Is Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DataNascimento, Nothing)
            ElseIf value And (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataNascimento) Is Nothing) Then
                SetColumnValue(Columns.DataNascimento,CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property
  
    ''' <summary>
    ''' The last property, mapped to column index 25.
    ''' </summary>
    <XmlAttribute("Sexo")> Public Property Sexo As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Sexo, value)
        End Set
    End Property
    
#End Region
    
#Region "Shared Query Methods"
    
    ''' <summary>
    ''' Creates and saves a new row from all 25 non-key columns, leaving the key to the database.
    ''' Because each Integer, Boolean and DateTime argument is a plain value, this path cannot store
    ''' NULL in those columns. Passing 0 for varFk_Aluno stores 0, and a DateTime argument is stored
    ''' as given. To store NULL, construct an instance, set the HasValue flags to False, and save
    ''' it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varAnoLetivo As Integer, ByVal varCurso As String, ByVal varFk_TurmaDestino As Integer, ByVal varProfissional As Boolean, ByVal varObservacoes As String, ByVal varTipoEE As Integer, ByVal varNomeEE As String, ByVal varTelefoneEE As String, ByVal varCodPostalEE As String, ByVal varMoradaEE As String, ByVal varLocalidadeEE As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varEMRStatus As Integer, ByVal varEMRDescricao As String, ByVal varTelemovel As String, ByVal varIdTipoIdentificacao As Integer, ByVal varNumIdentificacao As String, ByVal varDataNascimento As DateTime, ByVal varSexo As String)
        ' The parameterless constructor applies defaults and marks the object new, so the Save
        ' below inserts a row.
        Dim item As New RenovacaoMatriculaVocPro()
	
        item.Fk_Aluno = varFk_Aluno
        
        item.AnoLetivo = varAnoLetivo
        
        item.Curso = varCurso
        
        item.Fk_TurmaDestino = varFk_TurmaDestino
        
        item.Profissional = varProfissional
        
        item.Observacoes = varObservacoes
        
        item.TipoEE = varTipoEE
        
        item.NomeEE = varNomeEE
        
        item.TelefoneEE = varTelefoneEE
        
        item.CodPostalEE = varCodPostalEE
        
        item.MoradaEE = varMoradaEE
        
        item.LocalidadeEE = varLocalidadeEE
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.EMRStatus = varEMRStatus
        
        item.EMRDescricao = varEMRDescricao
        
        item.Telemovel = varTelemovel
        
        item.IdTipoIdentificacao = varIdTipoIdentificacao
        
        item.NumIdentificacao = varNumIdentificacao
        
        item.DataNascimento = varDataNascimento
        
        item.Sexo = varSexo
        
	' The acting user name comes from the web request's user when a request exists, and otherwise
	' from the thread's principal. That name is what Save receives.
	If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Writes an existing row identified by varPk_RenovacaoMatriculaVocPro. Nothing is loaded
    ''' first: a fresh object is filled entirely from the arguments, so the arguments, not the
    ''' stored row, supply every column's value. The NULL limit from Insert applies here too. For
    ''' example, passing back a DeletedOn read from a NULL column sends the fallback date rather
    ''' than NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RenovacaoMatriculaVocPro As Integer, ByVal varFk_Aluno As Integer, ByVal varAnoLetivo As Integer, ByVal varCurso As String, ByVal varFk_TurmaDestino As Integer, ByVal varProfissional As Boolean, ByVal varObservacoes As String, ByVal varTipoEE As Integer, ByVal varNomeEE As String, ByVal varTelefoneEE As String, ByVal varCodPostalEE As String, ByVal varMoradaEE As String, ByVal varLocalidadeEE As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varEMRStatus As Integer, ByVal varEMRDescricao As String, ByVal varTelemovel As String, ByVal varIdTipoIdentificacao As Integer, ByVal varNumIdentificacao As String, ByVal varDataNascimento As DateTime, ByVal varSexo As String)
        Dim item As New RenovacaoMatriculaVocPro()
	
        ' Setting the key is what ties this save to an existing row. With a key that matches no
        ' row, no existing record is targeted.
        item.Pk_RenovacaoMatriculaVocPro = varPk_RenovacaoMatriculaVocPro
        
        item.Fk_Aluno = varFk_Aluno
        
        item.AnoLetivo = varAnoLetivo
        
        item.Curso = varCurso
        
        item.Fk_TurmaDestino = varFk_TurmaDestino
        
        item.Profissional = varProfissional
        
        item.Observacoes = varObservacoes
        
        item.TipoEE = varTipoEE
        
        item.NomeEE = varNomeEE
        
        item.TelefoneEE = varTelefoneEE
        
        item.CodPostalEE = varCodPostalEE
        
        item.MoradaEE = varMoradaEE
        
        item.LocalidadeEE = varLocalidadeEE
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.EMRStatus = varEMRStatus
        
        item.EMRDescricao = varEMRDescricao
        
        item.Telemovel = varTelemovel
        
        item.IdTipoIdentificacao = varIdTipoIdentificacao
        
        item.NumIdentificacao = varNumIdentificacao
        
        item.DataNascimento = varDataNascimento
        
        item.Sexo = varSexo
        
        ' The constructor marked the object new. Clearing IsNew here makes Save update the row
        ' with this key instead of inserting a new one.
        item.IsNew = false
        ' Uses the same user-name source as Insert: the web request's user if there is a request,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' These accessors return schema entries by position, matching the Add order in GetTableSchema,
    ''' from the key at 0 to Sexo at 25. Adding, removing or reordering a column there shifts these
    ''' indexes, so both places must change together.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RenovacaoMatriculaVocProColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 1 because FK_Aluno is the second column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_TurmaDestinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property NomeEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property TelefoneEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodPostalEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property MoradaEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property LocalidadeEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 13 is the first of the three audit pairs, so CreatedBy is at 14 and DeletedBy at 18.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    Public Shared ReadOnly Property EMRStatusColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    Public Shared ReadOnly Property EMRDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    
    Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    Public Shared ReadOnly Property IdTipoIdentificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumIdentificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 25, the last position. The column list has 26 entries, so this is the highest valid
    ''' index.
    ''' </summary>
    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Column-name strings used by every property through GetColumnValue and SetColumnValue, and
    ''' also usable with the column/value constructor. Each one must equal a ColumnName from
    ''' GetTableSchema, including its casing; for example, Fk_Aluno holds "FK_Aluno".
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. All other members
        ''' here are Shared, so this field meets that requirement.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are Shared fields, not constants, so they can be reassigned at run time.
        ''' Reassigning one would redirect every property and HasValue flag that reads through it.
        ''' </summary>
        Public Shared Pk_RenovacaoMatriculaVocPro As String = "PK_RenovacaoMatriculaVocPro"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared AnoLetivo As String = "AnoLetivo"
        Public Shared Curso As String = "Curso"
        Public Shared Fk_TurmaDestino As String = "FK_TurmaDestino"
        Public Shared Profissional As String = "Profissional"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared TipoEE As String = "TipoEE"
        Public Shared NomeEE As String = "NomeEE"
        Public Shared TelefoneEE As String = "TelefoneEE"
        Public Shared CodPostalEE As String = "CodPostalEE"
        Public Shared MoradaEE As String = "MoradaEE"
        Public Shared LocalidadeEE As String = "LocalidadeEE"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared EMRStatus As String = "EMRStatus"
        Public Shared EMRDescricao As String = "EMRDescricao"
        Public Shared Telemovel As String = "Telemovel"
        Public Shared IdTipoIdentificacao As String = "IdTipoIdentificacao"
        Public Shared NumIdentificacao As String = "NumIdentificacao"
        Public Shared DataNascimento As String = "DataNascimento"
        Public Shared Sexo As String = "Sexo"
        
        
    End Structure
#End Region
    
End Class
End Namespace
