' Maps one row of the E_ProcessoNEE table onto an object through SubSonic's ActiveRecord base,
' with a typed property for each of its 27 columns. The first constructor or Schema access builds
' the table description once, stores it in the shared BaseSchema and registers it with the
' "SubSonicProviderEnsinoBasico" provider; every later instance and query reuses it. Properties
' read and write values through the base class by the column names kept in the Columns structure.
' Nullable columns also expose a HasValue flag, because their typed getters replace null with a
' sentinel. The shared Insert and Update methods fill a fresh instance and save it under the
' current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the E_ProcessoNEE table.
''' </summary>
<Serializable()> _
Partial Public Class ProcessoNEE
    Inherits ActiveRecord(Of ProcessoNEE)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Used for a brand-new record: the schema is built before defaults are applied, and the
    ''' instance is flagged as new so a later Save inserts a row. SetSQLProps must come first,
    ''' because the column values that SetDefaults touches are described by the schema.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
    ''' columns start without any defaults applied. Either way the instance is marked new, so Save
    ''' inserts.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Exists only so the constructors can share one call to the base SetDefaults, run after
    ''' SetSQLProps has made the schema available.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first and then loads the row matched by keyID, so loaded values overwrite
    ''' the defaults. MarkNew is not called here, unlike in the first two constructors, so the
    ''' record state is left as the load sets it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same order as the key constructor, but the row is located by comparing the column named
    ''' columnName with columnValue. The name should be one of the strings in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema getter call this first, so the table description exists
    ''' before any column value is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub


#End Region


#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared across all instances: the first call that finds BaseSchema empty builds it, and later
    ''' calls return the same table object. The Column accessors and CreateQuery go through here, so
    ''' they work even before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' The check on BaseSchema is the lazy trigger, and GetTableSchema repeats its own
            ' IsSchemaInitialized check, so a second call adds no columns twice.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list in a fixed order, and that order is the contract for the index-based
    ''' Column accessors further down: the nth Columns.Add here becomes Schema.Columns(n-1). Adding,
    ''' removing or reordering a block therefore also means renumbering those accessors.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards the whole build, so the schema is created and registered with the provider once
        ' per table rather than on every construction.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableSchemaDef As TableSchema.Table = New TableSchema.Table("E_ProcessoNEE", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The collection has to exist before any column is added, and each TableColumn below
            ' receives tableSchemaDef as its owner.
            tableSchemaDef.Columns = New TableSchema.TableColumnCollection()
            tableSchemaDef.SchemaName = "dbo"
            'columns
            
            Dim colvarPkProcessoEE As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            ' The only primary key and the only auto-increment column. Insert never assigns it, so
            ' the database supplies the number, while Update relies on it to pick out the row to
            ' change.
            colvarPkProcessoEE.ColumnName = "Pk_ProcessoEE"
            colvarPkProcessoEE.DataType = DbType.Int32
            colvarPkProcessoEE.MaxLength = 0
            ' Because AutoIncrement is True, the value the database generates identifies the new
            ' row, and any value set on a new instance before Save is not what identifies it.
            colvarPkProcessoEE.AutoIncrement = True
            colvarPkProcessoEE.IsNullable = False
            colvarPkProcessoEE.IsPrimaryKey = True
            colvarPkProcessoEE.IsForeignKey = False
            colvarPkProcessoEE.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarPkProcessoEE)
            
            ' Not nullable, so its property reads the value straight through without any null
            ' substitution. It is flagged IsForeignKey False, so the schema declares no
            ' relationship for it.
            Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarFkAluno.ColumnName = "FkAluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            colvarFkAluno.IsNullable = False
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFkAluno)
            
            ' The first nullable DateTime column. Like every later DateTime and Int32 column
            ' marked IsNullable True, its property maps null to a sentinel and adds a matching
            ' HasValue flag.
            Dim colvarDataInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarDataInicio.ColumnName = "DataInicio"
            colvarDataInicio.DataType = DbType.DateTime
            colvarDataInicio.MaxLength = 0
            colvarDataInicio.AutoIncrement = False
            colvarDataInicio.IsNullable = True
            colvarDataInicio.IsPrimaryKey = False
            colvarDataInicio.IsForeignKey = False
            colvarDataInicio.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarDataInicio)
            
            Dim colvarDataFim As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarDataFim.ColumnName = "DataFim"
            colvarDataFim.DataType = DbType.DateTime
            colvarDataFim.MaxLength = 0
            colvarDataFim.AutoIncrement = False
            colvarDataFim.IsNullable = True
            colvarDataFim.IsPrimaryKey = False
            colvarDataFim.IsForeignKey = False
            colvarDataFim.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarDataFim)
            
            ' Nullable Int32. Its getter maps null to 0, so a caller cannot tell a stored 0 from a
            ' null Estado without checking EstadoHasValue.
            Dim colvarEstado As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarEstado.ColumnName = "Estado"
            colvarEstado.DataType = DbType.Int32
            colvarEstado.MaxLength = 0
            colvarEstado.AutoIncrement = False
            colvarEstado.IsNullable = True
            colvarEstado.IsPrimaryKey = False
            colvarEstado.IsForeignKey = False
            colvarEstado.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarEstado)
            
            ' Not nullable, so AnoLectivo, like FkAluno and Fk_ProfessorProposta, has no HasValue
            ' flag and its getter reads the value straight through.
            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = False
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarAnoLectivo)
            
            ' The first of the AnsiString columns, all capped at 2000 characters through
            ' MaxLength. String properties have no sentinel or HasValue flag, so Nothing stays
            ' null.
            Dim colvarObseracoesFC As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarObseracoesFC.ColumnName = "ObseracoesFC"
            colvarObseracoesFC.DataType = DbType.AnsiString
            ' The 2000 here is the only non-zero MaxLength in the schema. Fixed-size types such as
            ' Int32, DateTime and Boolean all use 0.
            colvarObseracoesFC.MaxLength = 2000
            colvarObseracoesFC.AutoIncrement = False
            colvarObseracoesFC.IsNullable = True
            colvarObseracoesFC.IsPrimaryKey = False
            colvarObseracoesFC.IsForeignKey = False
            colvarObseracoesFC.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarObseracoesFC)
            
            Dim colvarObseracoesFA As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarObseracoesFA.ColumnName = "ObseracoesFA"
            colvarObseracoesFA.DataType = DbType.AnsiString
            colvarObseracoesFA.MaxLength = 2000
            colvarObseracoesFA.AutoIncrement = False
            colvarObseracoesFA.IsNullable = True
            colvarObseracoesFA.IsPrimaryKey = False
            colvarObseracoesFA.IsForeignKey = False
            colvarObseracoesFA.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarObseracoesFA)
            
            Dim colvarObseracoesAP As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarObseracoesAP.ColumnName = "ObseracoesAP"
            colvarObseracoesAP.DataType = DbType.AnsiString
            colvarObseracoesAP.MaxLength = 2000
            colvarObseracoesAP.AutoIncrement = False
            colvarObseracoesAP.IsNullable = True
            colvarObseracoesAP.IsPrimaryKey = False
            colvarObseracoesAP.IsForeignKey = False
            colvarObseracoesAP.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarObseracoesAP)
            
            ' The first of the seven nullable Boolean TemNecessidades flags. Their getters return
            ' False for null, so an unset flag and an explicit False look the same unless the
            ' HasValue property is checked.
            Dim colvarTemNecessidadesVisao As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesVisao.ColumnName = "TemNecessidadesVisao"
            colvarTemNecessidadesVisao.DataType = DbType.Boolean
            colvarTemNecessidadesVisao.MaxLength = 0
            colvarTemNecessidadesVisao.AutoIncrement = False
            colvarTemNecessidadesVisao.IsNullable = True
            colvarTemNecessidadesVisao.IsPrimaryKey = False
            colvarTemNecessidadesVisao.IsForeignKey = False
            colvarTemNecessidadesVisao.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesVisao)
            
            Dim colvarTemNecessidadesAudicao As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesAudicao.ColumnName = "TemNecessidadesAudicao"
            colvarTemNecessidadesAudicao.DataType = DbType.Boolean
            colvarTemNecessidadesAudicao.MaxLength = 0
            colvarTemNecessidadesAudicao.AutoIncrement = False
            colvarTemNecessidadesAudicao.IsNullable = True
            colvarTemNecessidadesAudicao.IsPrimaryKey = False
            colvarTemNecessidadesAudicao.IsForeignKey = False
            colvarTemNecessidadesAudicao.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesAudicao)
            
            Dim colvarTemNecessidadesMotora As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesMotora.ColumnName = "TemNecessidadesMotora"
            colvarTemNecessidadesMotora.DataType = DbType.Boolean
            colvarTemNecessidadesMotora.MaxLength = 0
            colvarTemNecessidadesMotora.AutoIncrement = False
            colvarTemNecessidadesMotora.IsNullable = True
            colvarTemNecessidadesMotora.IsPrimaryKey = False
            colvarTemNecessidadesMotora.IsForeignKey = False
            colvarTemNecessidadesMotora.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesMotora)
            
            Dim colvarTemNecessidadesCognitiva As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesCognitiva.ColumnName = "TemNecessidadesCognitiva"
            colvarTemNecessidadesCognitiva.DataType = DbType.Boolean
            colvarTemNecessidadesCognitiva.MaxLength = 0
            colvarTemNecessidadesCognitiva.AutoIncrement = False
            colvarTemNecessidadesCognitiva.IsNullable = True
            colvarTemNecessidadesCognitiva.IsPrimaryKey = False
            colvarTemNecessidadesCognitiva.IsForeignKey = False
            colvarTemNecessidadesCognitiva.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesCognitiva)
            
            Dim colvarTemNecessidadesEmocionalPersonalidade As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesEmocionalPersonalidade.ColumnName = "TemNecessidadesEmocionalPersonalidade"
            colvarTemNecessidadesEmocionalPersonalidade.DataType = DbType.Boolean
            colvarTemNecessidadesEmocionalPersonalidade.MaxLength = 0
            colvarTemNecessidadesEmocionalPersonalidade.AutoIncrement = False
            colvarTemNecessidadesEmocionalPersonalidade.IsNullable = True
            colvarTemNecessidadesEmocionalPersonalidade.IsPrimaryKey = False
            colvarTemNecessidadesEmocionalPersonalidade.IsForeignKey = False
            colvarTemNecessidadesEmocionalPersonalidade.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesEmocionalPersonalidade)
            
            Dim colvarTemNecessidadesSaude As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesSaude.ColumnName = "TemNecessidadesSaude"
            colvarTemNecessidadesSaude.DataType = DbType.Boolean
            colvarTemNecessidadesSaude.MaxLength = 0
            colvarTemNecessidadesSaude.AutoIncrement = False
            colvarTemNecessidadesSaude.IsNullable = True
            colvarTemNecessidadesSaude.IsPrimaryKey = False
            colvarTemNecessidadesSaude.IsForeignKey = False
            colvarTemNecessidadesSaude.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesSaude)
            
            Dim colvarTemNecessidadesComunicacional As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemNecessidadesComunicacional.ColumnName = "TemNecessidadesComunicacional"
            colvarTemNecessidadesComunicacional.DataType = DbType.Boolean
            colvarTemNecessidadesComunicacional.MaxLength = 0
            colvarTemNecessidadesComunicacional.AutoIncrement = False
            colvarTemNecessidadesComunicacional.IsNullable = True
            colvarTemNecessidadesComunicacional.IsPrimaryKey = False
            colvarTemNecessidadesComunicacional.IsForeignKey = False
            colvarTemNecessidadesComunicacional.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemNecessidadesComunicacional)
            
            ' Nullable Boolean, treated like the TemNecessidades flags: null reads as False.
            Dim colvarNecessidadeConfirmada As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarNecessidadeConfirmada.ColumnName = "NecessidadeConfirmada"
            colvarNecessidadeConfirmada.DataType = DbType.Boolean
            colvarNecessidadeConfirmada.MaxLength = 0
            colvarNecessidadeConfirmada.AutoIncrement = False
            colvarNecessidadeConfirmada.IsNullable = True
            colvarNecessidadeConfirmada.IsPrimaryKey = False
            colvarNecessidadeConfirmada.IsForeignKey = False
            colvarNecessidadeConfirmada.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarNecessidadeConfirmada)
            
            ' Free text capped at 2000 non-Unicode characters. The property passes strings through
            ' unchanged, so this length is not checked before the value reaches the database.
            Dim colvarRazoesNecessidade As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarRazoesNecessidade.ColumnName = "RazoesNecessidade"
            colvarRazoesNecessidade.DataType = DbType.AnsiString
            colvarRazoesNecessidade.MaxLength = 2000
            colvarRazoesNecessidade.AutoIncrement = False
            colvarRazoesNecessidade.IsNullable = True
            colvarRazoesNecessidade.IsPrimaryKey = False
            colvarRazoesNecessidade.IsForeignKey = False
            colvarRazoesNecessidade.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarRazoesNecessidade)
            
            ' Nullable DateTime, so a null in the database is read through the property as 1
            ' January 1900.
            Dim colvarDataNecessidadeConfirmada As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarDataNecessidadeConfirmada.ColumnName = "DataNecessidadeConfirmada"
            colvarDataNecessidadeConfirmada.DataType = DbType.DateTime
            colvarDataNecessidadeConfirmada.MaxLength = 0
            colvarDataNecessidadeConfirmada.AutoIncrement = False
            colvarDataNecessidadeConfirmada.IsNullable = True
            colvarDataNecessidadeConfirmada.IsPrimaryKey = False
            colvarDataNecessidadeConfirmada.IsForeignKey = False
            colvarDataNecessidadeConfirmada.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarDataNecessidadeConfirmada)
            
            Dim colvarMedidasAdoptar As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarMedidasAdoptar.ColumnName = "MedidasAdoptar"
            colvarMedidasAdoptar.DataType = DbType.AnsiString
            colvarMedidasAdoptar.MaxLength = 2000
            colvarMedidasAdoptar.AutoIncrement = False
            colvarMedidasAdoptar.IsNullable = True
            colvarMedidasAdoptar.IsPrimaryKey = False
            colvarMedidasAdoptar.IsForeignKey = False
            colvarMedidasAdoptar.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarMedidasAdoptar)
            
            Dim colvarDataRelatorioMedidasAdoptar As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarDataRelatorioMedidasAdoptar.ColumnName = "DataRelatorioMedidasAdoptar"
            colvarDataRelatorioMedidasAdoptar.DataType = DbType.DateTime
            colvarDataRelatorioMedidasAdoptar.MaxLength = 0
            colvarDataRelatorioMedidasAdoptar.AutoIncrement = False
            colvarDataRelatorioMedidasAdoptar.IsNullable = True
            colvarDataRelatorioMedidasAdoptar.IsPrimaryKey = False
            colvarDataRelatorioMedidasAdoptar.IsForeignKey = False
            colvarDataRelatorioMedidasAdoptar.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarDataRelatorioMedidasAdoptar)
            
            Dim colvarMedidasAdoptarElaboradoPor As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarMedidasAdoptarElaboradoPor.ColumnName = "MedidasAdoptarElaboradoPor"
            colvarMedidasAdoptarElaboradoPor.DataType = DbType.AnsiString
            colvarMedidasAdoptarElaboradoPor.MaxLength = 2000
            colvarMedidasAdoptarElaboradoPor.AutoIncrement = False
            colvarMedidasAdoptarElaboradoPor.IsNullable = True
            colvarMedidasAdoptarElaboradoPor.IsPrimaryKey = False
            colvarMedidasAdoptarElaboradoPor.IsForeignKey = False
            colvarMedidasAdoptarElaboradoPor.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarMedidasAdoptarElaboradoPor)
            
            ' Nullable Boolean read as False when null, handled like the other flags.
            Dim colvarTemConcordanciaEE As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarTemConcordanciaEE.ColumnName = "TemConcordanciaEE"
            colvarTemConcordanciaEE.DataType = DbType.Boolean
            colvarTemConcordanciaEE.MaxLength = 0
            colvarTemConcordanciaEE.AutoIncrement = False
            colvarTemConcordanciaEE.IsNullable = True
            colvarTemConcordanciaEE.IsPrimaryKey = False
            colvarTemConcordanciaEE.IsForeignKey = False
            colvarTemConcordanciaEE.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTemConcordanciaEE)
            
            Dim colvarDataConcordanciaEE As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarDataConcordanciaEE.ColumnName = "DataConcordanciaEE"
            colvarDataConcordanciaEE.DataType = DbType.DateTime
            colvarDataConcordanciaEE.MaxLength = 0
            colvarDataConcordanciaEE.AutoIncrement = False
            colvarDataConcordanciaEE.IsNullable = True
            colvarDataConcordanciaEE.IsPrimaryKey = False
            colvarDataConcordanciaEE.IsForeignKey = False
            colvarDataConcordanciaEE.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarDataConcordanciaEE)
            
            Dim colvarDataHomologacao As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarDataHomologacao.ColumnName = "DataHomologacao"
            colvarDataHomologacao.DataType = DbType.DateTime
            colvarDataHomologacao.MaxLength = 0
            colvarDataHomologacao.AutoIncrement = False
            colvarDataHomologacao.IsNullable = True
            colvarDataHomologacao.IsPrimaryKey = False
            colvarDataHomologacao.IsForeignKey = False
            colvarDataHomologacao.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarDataHomologacao)
            
            ' Nullable Int32, read as 0 when null, the same way as Estado.
            Dim colvarCondenadorId As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarCondenadorId.ColumnName = "CondenadorId"
            colvarCondenadorId.DataType = DbType.Int32
            colvarCondenadorId.MaxLength = 0
            colvarCondenadorId.AutoIncrement = False
            colvarCondenadorId.IsNullable = True
            colvarCondenadorId.IsPrimaryKey = False
            colvarCondenadorId.IsForeignKey = False
            colvarCondenadorId.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarCondenadorId)
            
            ' The last of the 27 columns, at index 26. Not nullable and flagged IsForeignKey
            ' False, like FkAluno.
            Dim colvarFkProfessorProposta As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
            colvarFkProfessorProposta.ColumnName = "Fk_ProfessorProposta"
            colvarFkProfessorProposta.DataType = DbType.Int32
            colvarFkProfessorProposta.MaxLength = 0
            colvarFkProfessorProposta.AutoIncrement = False
            colvarFkProfessorProposta.IsNullable = False
            colvarFkProfessorProposta.IsPrimaryKey = False
            colvarFkProfessorProposta.IsForeignKey = False
            colvarFkProfessorProposta.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFkProfessorProposta)
            
            ' BaseSchema is set before the provider registration, so the Schema getter stops
            ' rebuilding from this point. Registering the schema under "E_ProcessoNEE" lets later
            ' queries through that provider resolve the table by name.
            BaseSchema = tableSchemaDef
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("E_ProcessoNEE", tableSchemaDef)
        End If
    End Sub

    ''' <summary>
    ''' Goes through the Schema property, so a query can be built before any instance exists and the
    ''' schema is created on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    
    
    ''' <summary>
    ''' XmlAttribute makes each typed property serialize as an attribute named after its column. For
    ''' the nullable columns the serialized value is whatever the getter returns, including the
    ''' sentinels.
    ''' </summary>
    <XmlAttribute("Pk_ProcessoEE")> _
    Public Property Pk_ProcessoEE() As Integer
        Get
            ' GetColumnValue and SetColumnValue look the value up by the column-name string in
            ' Columns, so that string must match the ColumnName given in GetTableSchema.
            Return GetColumnValue(Of Integer)(Columns.Pk_ProcessoEE)
        End Get
        Set(value as integer)
            SetColumnValue(Columns.Pk_ProcessoEE, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Read directly as Integer, because the column is declared not nullable.
    ''' </summary>
    <XmlAttribute("FkAluno")> _
    Public Property FkAluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.FkAluno)
        End Get
        Set(value as integer)
            SetColumnValue(Columns.FkAluno, value)
        End Set
    End Property
    
    ''' <summary>
    ''' For a null DataInicio the getter returns 1 January 1900 instead of failing. The setter
    ''' always stores a real DateTime, so assigning through this property can never put null back.
    ''' </summary>
    <XmlAttribute("DataInicio")> _
    Public Property DataInicio() As DateTime
        Get
            ' The value is read first as Nullable(Of DateTime) just to test for null. Only if a
            ' value is present is it read again as a plain DateTime.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataInicio) Is Nothing
                ' Example: a row whose DataInicio is null reads here as 1900-01-01 00:00, and with
                ' XmlAttribute serialization that date is what appears in the XML.
                return new DateTime(1900, 1, 1)
            Else
                return GetColumnValue(Of DateTime)(Columns.DataInicio)
            End If           
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.DataInicio, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML, so a serialized record shows the 1900 sentinel with no
    ''' sign of whether the column was really null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataInicioHasValue() as Boolean
      Get
          ' True exactly when the stored value is not null, which is the only reliable way to tell
          ' a real 1900-01-01 apart from a null.
          Return not GetColumnValue(Of Nullable(Of DateTime))( Columns.DataInicio) Is Nothing
      End Get
      Set
        ' Assigning False clears the column to null, which the typed DataInicio setter cannot do
        ' because it only takes a DateTime.
        If Not value
            setColumnValue(Columns.DataInicio, Nothing)
        Else
            ' Assigning True when a value already exists leaves it unchanged. Assigning True to a
            ' null column stores the 1900-01-01 sentinel. Example: DataInicio null, then
            ' DataInicioHasValue = True: the flag now reads True and DataInicio still reads
            ' 1900-01-01, but the value is now stored rather than substituted.
            If value AndAlso GetColumnValue(Of Nullable(Of DateTime))( Columns.DataInicio) Is Nothing
                setColumnValue(Columns.DataInicio, new DateTime(1900,1,1))
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Same null handling as DataInicio: null reads as 1 January 1900, and only DataFimHasValue =
    ''' False can store null again.
    ''' </summary>
    <XmlAttribute("DataFim")> _
    Public Property DataFim() As DateTime
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFim) Is Nothing
                return new DateTime(1900, 1, 1)
            Else
                return GetColumnValue(Of DateTime)(Columns.DataFim)
            End If           
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.DataFim, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same rules as DataInicioHasValue, applied to DataFim.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataFimHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of DateTime))( Columns.DataFim) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.DataFim, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of DateTime))( Columns.DataFim) Is Nothing
                setColumnValue(Columns.DataFim, new DateTime(1900,1,1))
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as 0 here, so code that treats 0 as a meaningful Estado has to check
    ''' EstadoHasValue to tell it from a missing value.
    ''' </summary>
    <XmlAttribute("Estado")> _
    Public Property Estado() As Integer
        Get
            ' The value is first read as Nullable(Of Integer) to detect null. Only when present is
            ' it read again as Integer.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Estado) Is Nothing
                return 0
            Else
                return GetColumnValue(Of Integer)(Columns.Estado)
            End If           
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.Estado, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag out of the serialized form, in line with the other HasValue
    ''' properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EstadoHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Integer))( Columns.Estado) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.Estado, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Integer))( Columns.Estado) Is Nothing
                ' Assigning True to a null Estado stores 0, so afterwards Estado reads 0 and
                ' EstadoHasValue reads True. Before the assignment Estado also read 0, but the
                ' flag read False.
                setColumnValue(Columns.Estado, 0)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable Int32, read straight through like FkAluno.
    ''' </summary>
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
        End Get
        Set(value as integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Passes strings through unchanged. Nothing is returned as Nothing, and no 2000-character
    ''' limit is applied here.
    ''' </summary>
    <XmlAttribute("ObseracoesFC")> _
    Public Property ObseracoesFC() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObseracoesFC)
        End Get
        Set(value as String)
            SetColumnValue(Columns.ObseracoesFC, value)
        End Set
    End Property
    
    <XmlAttribute("ObseracoesFA")> _
    Public Property ObseracoesFA() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObseracoesFA)
        End Get
        Set(value as String)
            SetColumnValue(Columns.ObseracoesFA, value)
        End Set
    End Property
    
    <XmlAttribute("ObseracoesAP")> _
    Public Property ObseracoesAP() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObseracoesAP)
        End Get
        Set(value as String)
            SetColumnValue(Columns.ObseracoesAP, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Example: a null TemNecessidadesVisao reads as False, so the flag alone cannot separate "not
    ''' recorded" from "recorded as no"; TemNecessidadesVisaoHasValue can.
    ''' </summary>
    <XmlAttribute("TemNecessidadesVisao")> _
    Public Property TemNecessidadesVisao() As Boolean
        Get
            ' Read first as Nullable(Of Boolean) only to detect null, then again as Boolean when a
            ' value is present.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesVisao) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesVisao)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesVisao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning False clears the column to null. Assigning True stores False only if the column is
    ''' currently null, so an existing True is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TemNecessidadesVisaoHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesVisao) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesVisao, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesVisao) Is Nothing
                ' The value filled in when the flag is switched on is False, the same value the
                ' getter already reported for null, so only TemNecessidadesVisaoHasValue changes.
                setColumnValue(Columns.TemNecessidadesVisao, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemNecessidadesAudicao")> _
    Public Property TemNecessidadesAudicao() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesAudicao) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesAudicao)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesAudicao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning True keeps an existing value and fills in False only when the column is null.
    ''' Assigning False always stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TemNecessidadesAudicaoHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesAudicao) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesAudicao, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesAudicao) Is Nothing
                setColumnValue(Columns.TemNecessidadesAudicao, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemNecessidadesMotora")> _
    Public Property TemNecessidadesMotora() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesMotora) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesMotora)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesMotora, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same set and clear rules as the other Boolean HasValue flags, applied to
    ''' TemNecessidadesMotora.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TemNecessidadesMotoraHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesMotora) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesMotora, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesMotora) Is Nothing
                setColumnValue(Columns.TemNecessidadesMotora, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemNecessidadesCognitiva")> _
    Public Property TemNecessidadesCognitiva() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesCognitiva) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesCognitiva)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesCognitiva, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TemNecessidadesCognitivaHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesCognitiva) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesCognitiva, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesCognitiva) Is Nothing
                setColumnValue(Columns.TemNecessidadesCognitiva, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemNecessidadesEmocionalPersonalidade")> _
    Public Property TemNecessidadesEmocionalPersonalidade() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesEmocionalPersonalidade) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesEmocionalPersonalidade)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesEmocionalPersonalidade, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TemNecessidadesEmocionalPersonalidadeHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesEmocionalPersonalidade) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesEmocionalPersonalidade, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesEmocionalPersonalidade) Is Nothing
                setColumnValue(Columns.TemNecessidadesEmocionalPersonalidade, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemNecessidadesSaude")> _
    Public Property TemNecessidadesSaude() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesSaude) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesSaude)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesSaude, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TemNecessidadesSaudeHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesSaude) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesSaude, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesSaude) Is Nothing
                setColumnValue(Columns.TemNecessidadesSaude, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemNecessidadesComunicacional")> _
    Public Property TemNecessidadesComunicacional() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemNecessidadesComunicacional) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemNecessidadesComunicacional)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemNecessidadesComunicacional, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TemNecessidadesComunicacionalHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesComunicacional) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemNecessidadesComunicacional, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemNecessidadesComunicacional) Is Nothing
                setColumnValue(Columns.TemNecessidadesComunicacional, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, so False alone does not show whether a confirmation decision was ever
    ''' stored; check NecessidadeConfirmadaHasValue.
    ''' </summary>
    <XmlAttribute("NecessidadeConfirmada")> _
    Public Property NecessidadeConfirmada() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.NecessidadeConfirmada) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.NecessidadeConfirmada)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.NecessidadeConfirmada, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same set and clear rules as the other Boolean HasValue flags, applied to
    ''' NecessidadeConfirmada.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NecessidadeConfirmadaHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.NecessidadeConfirmada) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.NecessidadeConfirmada, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.NecessidadeConfirmada) Is Nothing
                setColumnValue(Columns.NecessidadeConfirmada, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Plain string pass-through: Nothing stays null, and there is no HasValue flag for string
    ''' columns.
    ''' </summary>
    <XmlAttribute("RazoesNecessidade")> _
    Public Property RazoesNecessidade() As String
        Get
            Return GetColumnValue(Of String)(Columns.RazoesNecessidade)
        End Get
        Set(value as String)
            SetColumnValue(Columns.RazoesNecessidade, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as 1 January 1900, the same sentinel used for every nullable date in this class.
    ''' </summary>
    <XmlAttribute("DataNecessidadeConfirmada")> _
    Public Property DataNecessidadeConfirmada() As DateTime
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNecessidadeConfirmada) Is Nothing
                return new DateTime(1900, 1, 1)
            Else
                return GetColumnValue(Of DateTime)(Columns.DataNecessidadeConfirmada)
            End If           
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.DataNecessidadeConfirmada, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning True to a null column stores 1900-01-01. Assigning False stores null again.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataNecessidadeConfirmadaHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of DateTime))( Columns.DataNecessidadeConfirmada) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.DataNecessidadeConfirmada, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of DateTime))( Columns.DataNecessidadeConfirmada) Is Nothing
                setColumnValue(Columns.DataNecessidadeConfirmada, new DateTime(1900,1,1))
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Plain string pass-through with no null substitution.
    ''' </summary>
    <XmlAttribute("MedidasAdoptar")> _
    Public Property MedidasAdoptar() As String
        Get
            Return GetColumnValue(Of String)(Columns.MedidasAdoptar)
        End Get
        Set(value as String)
            SetColumnValue(Columns.MedidasAdoptar, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as 1 January 1900, the shared date sentinel.
    ''' </summary>
    <XmlAttribute("DataRelatorioMedidasAdoptar")> _
    Public Property DataRelatorioMedidasAdoptar() As DateTime
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelatorioMedidasAdoptar) Is Nothing
                return new DateTime(1900, 1, 1)
            Else
                return GetColumnValue(Of DateTime)(Columns.DataRelatorioMedidasAdoptar)
            End If           
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.DataRelatorioMedidasAdoptar, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataRelatorioMedidasAdoptarHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of DateTime))( Columns.DataRelatorioMedidasAdoptar) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.DataRelatorioMedidasAdoptar, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of DateTime))( Columns.DataRelatorioMedidasAdoptar) Is Nothing
                setColumnValue(Columns.DataRelatorioMedidasAdoptar, new DateTime(1900,1,1))
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Plain string pass-through with no null substitution.
    ''' </summary>
    <XmlAttribute("MedidasAdoptarElaboradoPor")> _
    Public Property MedidasAdoptarElaboradoPor() As String
        Get
            Return GetColumnValue(Of String)(Columns.MedidasAdoptarElaboradoPor)
        End Get
        Set(value as String)
            SetColumnValue(Columns.MedidasAdoptarElaboradoPor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other nullable Boolean flags.
    ''' </summary>
    <XmlAttribute("TemConcordanciaEE")> _
    Public Property TemConcordanciaEE() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.TemConcordanciaEE) Is Nothing
                return False
            Else
                return GetColumnValue(Of Boolean)(Columns.TemConcordanciaEE)
            End If           
        End Get
        Set(value as Boolean)
            SetColumnValue(Columns.TemConcordanciaEE, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TemConcordanciaEEHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Boolean))( Columns.TemConcordanciaEE) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.TemConcordanciaEE, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Boolean))( Columns.TemConcordanciaEE) Is Nothing
                setColumnValue(Columns.TemConcordanciaEE, False)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as 1 January 1900, the shared date sentinel.
    ''' </summary>
    <XmlAttribute("DataConcordanciaEE")> _
    Public Property DataConcordanciaEE() As DateTime
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcordanciaEE) Is Nothing
                return new DateTime(1900, 1, 1)
            Else
                return GetColumnValue(Of DateTime)(Columns.DataConcordanciaEE)
            End If           
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.DataConcordanciaEE, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataConcordanciaEEHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of DateTime))( Columns.DataConcordanciaEE) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.DataConcordanciaEE, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of DateTime))( Columns.DataConcordanciaEE) Is Nothing
                setColumnValue(Columns.DataConcordanciaEE, new DateTime(1900,1,1))
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as 1 January 1900, the shared date sentinel.
    ''' </summary>
    <XmlAttribute("DataHomologacao")> _
    Public Property DataHomologacao() As DateTime
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataHomologacao) Is Nothing
                return new DateTime(1900, 1, 1)
            Else
                return GetColumnValue(Of DateTime)(Columns.DataHomologacao)
            End If           
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.DataHomologacao, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataHomologacaoHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of DateTime))( Columns.DataHomologacao) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.DataHomologacao, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of DateTime))( Columns.DataHomologacao) Is Nothing
                setColumnValue(Columns.DataHomologacao, new DateTime(1900,1,1))
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Null reads as 0, the same substitution used for Estado.
    ''' </summary>
    <XmlAttribute("CondenadorId")> _
    Public Property CondenadorId() As Integer
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.CondenadorId) Is Nothing
                return 0
            Else
                return GetColumnValue(Of Integer)(Columns.CondenadorId)
            End If           
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.CondenadorId, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning True to a null CondenadorId stores 0. Assigning False stores null again.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CondenadorIdHasValue() as Boolean
      Get
          Return not GetColumnValue(Of Nullable(Of Integer))( Columns.CondenadorId) Is Nothing
      End Get
      Set
        If Not value
            setColumnValue(Columns.CondenadorId, Nothing)
        Else
            If value AndAlso GetColumnValue(Of Nullable(Of Integer))( Columns.CondenadorId) Is Nothing
                setColumnValue(Columns.CondenadorId, 0)
            End if
        End If
      End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable Int32, read straight through. This is the column at index 26 in the schema.
    ''' </summary>
    <XmlAttribute("Fk_ProfessorProposta")> _
    Public Property Fk_ProfessorProposta() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ProfessorProposta)
        End Get
        Set(value as integer)
            SetColumnValue(Columns.Fk_ProfessorProposta, value)
        End Set
    End Property
    
#End Region
    
#Region "Inserted and Updated"

#End Region

#Region "Ancestor Extensions"

#End Region

#Region "Foreign Keys"

#End Region

    


#Region "Mimic OOP Interfaces..."
  
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates one new row from positional arguments, one per column except the auto-increment key.
    ''' Every argument goes through its typed setter, so none of the nullable date, integer or
    ''' Boolean columns is stored as null. A caller wanting null has to build an instance and use
    ''' the HasValue setters instead.
    ''' </summary>
    Public Shared Sub Insert( _
        ByVal varFkAluno as Integer, _
        ByVal varDataInicio As DateTime, _
        ByVal varDataFim As DateTime, _
        ByVal varEstado As Integer, _
        ByVal varAnoLectivo as Integer, _
        ByVal varObseracoesFC As String, _
        ByVal varObseracoesFA As String, _
        ByVal varObseracoesAP As String, _
        ByVal varTemNecessidadesVisao As Boolean, _
        ByVal varTemNecessidadesAudicao As Boolean, _
        ByVal varTemNecessidadesMotora As Boolean, _
        ByVal varTemNecessidadesCognitiva As Boolean, _
        ByVal varTemNecessidadesEmocionalPersonalidade As Boolean, _
        ByVal varTemNecessidadesSaude As Boolean, _
        ByVal varTemNecessidadesComunicacional As Boolean, _
        ByVal varNecessidadeConfirmada As Boolean, _
        ByVal varRazoesNecessidade As String, _
        ByVal varDataNecessidadeConfirmada As DateTime, _
        ByVal varMedidasAdoptar As String, _
        ByVal varDataRelatorioMedidasAdoptar As DateTime, _
        ByVal varMedidasAdoptarElaboradoPor As String, _
        ByVal varTemConcordanciaEE As Boolean, _
        ByVal varDataConcordanciaEE As DateTime, _
        ByVal varDataHomologacao As DateTime, _
        ByVal varCondenadorId As Integer, _
        ByVal varFk_ProfessorProposta as Integer)

        ' The parameterless constructor builds the schema, applies defaults and marks the instance
        ' new, which is what makes the Save below an insert.
        Dim item As New ProcessoNEE()
        
        item.FkAluno = varFkAluno
        
        ' The DateTime setter stores whatever it is given. Example: passing New DateTime(1900, 1,
        ' 1) stores that actual date, and DataInicioHasValue will then read True.
        item.DataInicio = varDataInicio
        
        item.DataFim = varDataFim
        
        ' A 0 passed here is stored as 0, not as null, even though the getter also shows 0 for a
        ' null Estado.
        item.Estado = varEstado
        
        item.AnoLectivo = varAnoLectivo
        
        ' String arguments are stored as given, so Nothing produces a null column value here.
        item.ObseracoesFC = varObseracoesFC
        
        item.ObseracoesFA = varObseracoesFA
        
        item.ObseracoesAP = varObseracoesAP
        
        ' Each Boolean argument is stored as a definite True or False, never null.
        item.TemNecessidadesVisao = varTemNecessidadesVisao
        
        item.TemNecessidadesAudicao = varTemNecessidadesAudicao
        
        item.TemNecessidadesMotora = varTemNecessidadesMotora
        
        item.TemNecessidadesCognitiva = varTemNecessidadesCognitiva
        
        item.TemNecessidadesEmocionalPersonalidade = varTemNecessidadesEmocionalPersonalidade
        
        item.TemNecessidadesSaude = varTemNecessidadesSaude
        
        item.TemNecessidadesComunicacional = varTemNecessidadesComunicacional
        
        item.NecessidadeConfirmada = varNecessidadeConfirmada
        
        item.RazoesNecessidade = varRazoesNecessidade
        
        item.DataNecessidadeConfirmada = varDataNecessidadeConfirmada
        
        item.MedidasAdoptar = varMedidasAdoptar
        
        item.DataRelatorioMedidasAdoptar = varDataRelatorioMedidasAdoptar
        
        item.MedidasAdoptarElaboradoPor = varMedidasAdoptarElaboradoPor
        
        item.TemConcordanciaEE = varTemConcordanciaEE
        
        item.DataConcordanciaEE = varDataConcordanciaEE
        
        item.DataHomologacao = varDataHomologacao
        
        item.CondenadorId = varCondenadorId
        
        ' Pk_ProcessoEE is deliberately not set, because the database fills the auto-increment key
        ' on insert.
        item.Fk_ProfessorProposta = varFk_ProfessorProposta
    
        ' HttpContext.Current is Nothing outside an ASP.NET request, for example in a service or
        ' console host. In that case the thread principal supplies the user name passed to Save.
        If System.Web.HttpContext.Current Is Nothing Then
            ' Outside a web request the name comes from Thread.CurrentPrincipal.Identity.Name, so
            ' it is whatever principal the calling thread carries.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            ' Inside a web request the name of the signed-in request user is passed to Save.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_ProcessoEE with the given arguments,
    ''' without reading the row first. Values the caller does not want changed must therefore be
    ''' passed in as they currently are. As with Insert, nullable columns receive definite values
    ''' rather than null.
    ''' </summary>
    Public Shared Sub Update( _
        ByVal varPk_ProcessoEE As Integer, _
        ByVal varFkAluno as Integer, _
        ByVal varDataInicio As DateTime, _
        ByVal varDataFim As DateTime, _
        ByVal varEstado As Integer, _
        ByVal varAnoLectivo as Integer, _
        ByVal varObseracoesFC As String, _
        ByVal varObseracoesFA As String, _
        ByVal varObseracoesAP As String, _
        ByVal varTemNecessidadesVisao As Boolean, _
        ByVal varTemNecessidadesAudicao As Boolean, _
        ByVal varTemNecessidadesMotora As Boolean, _
        ByVal varTemNecessidadesCognitiva As Boolean, _
        ByVal varTemNecessidadesEmocionalPersonalidade As Boolean, _
        ByVal varTemNecessidadesSaude As Boolean, _
        ByVal varTemNecessidadesComunicacional As Boolean, _
        ByVal varNecessidadeConfirmada As Boolean, _
        ByVal varRazoesNecessidade As String, _
        ByVal varDataNecessidadeConfirmada As DateTime, _
        ByVal varMedidasAdoptar As String, _
        ByVal varDataRelatorioMedidasAdoptar As DateTime, _
        ByVal varMedidasAdoptarElaboradoPor As String, _
        ByVal varTemConcordanciaEE As Boolean, _
        ByVal varDataConcordanciaEE As DateTime, _
        ByVal varDataHomologacao As DateTime, _
        ByVal varCondenadorId As Integer, _
        ByVal varFk_ProfessorProposta as Integer)

        ' The new instance comes from the parameterless constructor, which marks it new. That is
        ' why IsNew is reset further down before saving.
        Dim item As New ProcessoNEE()
        
         ' The key is assigned first and identifies which existing row the update targets.
         item.Pk_ProcessoEE = varPk_ProcessoEE
        
         item.FkAluno = varFkAluno
        
         ' Passing the 1900-01-01 sentinel stores that actual date. Update does not turn it back
         ' into null.
         item.DataInicio = varDataInicio
        
         item.DataFim = varDataFim
        
         item.Estado = varEstado
        
         item.AnoLectivo = varAnoLectivo
        
         ' A Nothing string clears the stored text to null.
         item.ObseracoesFC = varObseracoesFC
        
         item.ObseracoesFA = varObseracoesFA
        
         item.ObseracoesAP = varObseracoesAP
        
         item.TemNecessidadesVisao = varTemNecessidadesVisao
        
         item.TemNecessidadesAudicao = varTemNecessidadesAudicao
        
         item.TemNecessidadesMotora = varTemNecessidadesMotora
        
         item.TemNecessidadesCognitiva = varTemNecessidadesCognitiva
        
         item.TemNecessidadesEmocionalPersonalidade = varTemNecessidadesEmocionalPersonalidade
        
         item.TemNecessidadesSaude = varTemNecessidadesSaude
        
         item.TemNecessidadesComunicacional = varTemNecessidadesComunicacional
        
         item.NecessidadeConfirmada = varNecessidadeConfirmada
        
         item.RazoesNecessidade = varRazoesNecessidade
        
         item.DataNecessidadeConfirmada = varDataNecessidadeConfirmada
        
         item.MedidasAdoptar = varMedidasAdoptar
        
         item.DataRelatorioMedidasAdoptar = varDataRelatorioMedidasAdoptar
        
         item.MedidasAdoptarElaboradoPor = varMedidasAdoptarElaboradoPor
        
         item.TemConcordanciaEE = varTemConcordanciaEE
        
         item.DataConcordanciaEE = varDataConcordanciaEE
        
         item.DataHomologacao = varDataHomologacao
        
         ' A 0 passed here is stored as 0, not null, even though 0 is also what the getter shows
         ' for a null CondenadorId.
         item.CondenadorId = varCondenadorId
        
         item.Fk_ProfessorProposta = varFk_ProfessorProposta
        ' Needed because the constructor marked the instance new. Without this line, Save would
        ' attempt an insert instead of updating the row selected by Pk_ProcessoEE.
        item.IsNew = False
    
        ' User name selection for Save follows the same rule as in Insert: thread principal
        ' outside a web request, request user inside one.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    



#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns a column by position, so these indexes only stay correct while they
    ''' match the Add order in GetTableSchema. Pk_ProcessoEE is index 0 because it is added first.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProcessoEEColumn() As TableSchema.TableColumn
        Get
            ' Going through Schema builds the table description on first use, so these shared
            ' accessors work without any instance having been created.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property FkAlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataFimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    ''' <summary>
    ''' Estado is index 4 because it is the fifth column added: Pk_ProcessoEE 0, FkAluno 1,
    ''' DataInicio 2, DataFim 3, Estado 4.
    ''' </summary>
    Public Shared ReadOnly Property EstadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property ObseracoesFCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property ObseracoesFAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ObseracoesAPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    ''' <summary>
    ''' The first Boolean flag, at index 9, right after the three observation text columns at 6, 7
    ''' and 8.
    ''' </summary>
    Public Shared ReadOnly Property TemNecessidadesVisaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemNecessidadesAudicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemNecessidadesMotoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemNecessidadesCognitivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemNecessidadesEmocionalPersonalidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemNecessidadesSaudeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemNecessidadesComunicacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    ''' <summary>
    ''' NecessidadeConfirmada follows the seven TemNecessidades flags (indexes 9 to 15), so it sits
    ''' at 16.
    ''' </summary>
    Public Shared ReadOnly Property NecessidadeConfirmadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property RazoesNecessidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataNecessidadeConfirmadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    Public Shared ReadOnly Property MedidasAdoptarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataRelatorioMedidasAdoptarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    
    Public Shared ReadOnly Property MedidasAdoptarElaboradoPorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemConcordanciaEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataConcordanciaEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataHomologacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    
    ''' <summary>
    ''' CondenadorId is the 26th column added, so its zero-based index is 25.
    ''' </summary>
    Public Shared ReadOnly Property CondenadorIdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
    ''' <summary>
    ''' The last index, 26, matches the 27th and final Columns.Add in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ProfessorPropostaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    
    
#End Region	

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings that the typed properties pass to GetColumnValue and
    ''' SetColumnValue, and that the string constructor can accept as columnName. Each string must
    ''' equal the ColumnName set in GetTableSchema for the same column.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The fields are shared, so every property reads the same name string, and reassigning one
        ''' would change the column every instance reads and writes.
        ''' </summary>
        Public Shared Pk_ProcessoEE As String = "Pk_ProcessoEE"
        Public Shared FkAluno As String = "FkAluno"
        ''' <summary>
        ''' Used for DataInicio's typed value, its HasValue flag and the Insert and Update
        ''' assignments, so all of them depend on this one string.
        ''' </summary>
        Public Shared DataInicio As String = "DataInicio"
        Public Shared DataFim As String = "DataFim"
        Public Shared Estado As String = "Estado"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared ObseracoesFC As String = "ObseracoesFC"
        Public Shared ObseracoesFA As String = "ObseracoesFA"
        Public Shared ObseracoesAP As String = "ObseracoesAP"
        Public Shared TemNecessidadesVisao As String = "TemNecessidadesVisao"
        Public Shared TemNecessidadesAudicao As String = "TemNecessidadesAudicao"
        Public Shared TemNecessidadesMotora As String = "TemNecessidadesMotora"
        Public Shared TemNecessidadesCognitiva As String = "TemNecessidadesCognitiva"
        Public Shared TemNecessidadesEmocionalPersonalidade As String = "TemNecessidadesEmocionalPersonalidade"
        Public Shared TemNecessidadesSaude As String = "TemNecessidadesSaude"
        Public Shared TemNecessidadesComunicacional As String = "TemNecessidadesComunicacional"
        Public Shared NecessidadeConfirmada As String = "NecessidadeConfirmada"
        Public Shared RazoesNecessidade As String = "RazoesNecessidade"
        Public Shared DataNecessidadeConfirmada As String = "DataNecessidadeConfirmada"
        Public Shared MedidasAdoptar As String = "MedidasAdoptar"
        Public Shared DataRelatorioMedidasAdoptar As String = "DataRelatorioMedidasAdoptar"
        Public Shared MedidasAdoptarElaboradoPor As String = "MedidasAdoptarElaboradoPor"
        Public Shared TemConcordanciaEE As String = "TemConcordanciaEE"
        Public Shared DataConcordanciaEE As String = "DataConcordanciaEE"
        Public Shared DataHomologacao As String = "DataHomologacao"
        Public Shared CondenadorId As String = "CondenadorId"
        ''' <summary>
        ''' The last name string, which must stay equal to the ColumnName of the column at index 26.
        ''' </summary>
        Public Shared Fk_ProfessorProposta As String = "Fk_ProfessorProposta"
    End Structure
#End Region	
End Class
End Namespace
