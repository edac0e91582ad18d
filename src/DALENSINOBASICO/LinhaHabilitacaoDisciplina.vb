' Maps rows of the table A_LinhaHabilitacaoDisciplina, reached through the
' SubSonicProviderEnsinoBasico provider, onto active-record objects. Every constructor first calls
' SetSQLProps, which builds the column schema once and registers it with the provider. Each
' constructor then either sets defaults and marks the record new, or loads an existing row by key
' or by column value. Typed properties read and write values by the names in the Columns
' structure; nullable date and Boolean columns also have a companion HasValue flag and a fallback
' value. The shared Insert and Update build a fresh object from their parameters and save it under
' the current user name, and the column accessors index the schema by the position in which
' GetTableSchema adds each column.
Option Explicit On
Option Strict On

Imports System
Imports System.Web
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SubSonicExtensions


Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class LinhaHabilitacaoDisciplina
        Inherits ActiveRecord(Of LinhaHabilitacaoDisciplina)

    #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new, unsaved record: the schema first, then the base-class defaults, then MarkNew,
    ''' so a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults takes the defaults from the database; with False, no defaults are
    ''' applied at all, because this constructor skips the SetDefaults step that the parameterless
    ''' one runs. Both paths still mark the record new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared entry point for setting defaults; the parameterless, key and column/value
    ''' constructors all call it before they mark or load the record.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row whose primary key equals keyID. SetDefaults runs before LoadByKey, so
    ''' the defaults are in place before any loaded values are applied.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue; columnName is expected to be a database
    ''' column name such as those in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first; it only delegates to GetTableSchema, which does real
    ''' work on the first call alone.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region ".Schema Access"

    ''' <summary>
    ''' Return a TableSchema.Table object for this table
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Shared members such as CreateQuery and the column accessors can read Schema before
            ' any instance exists, so the schema is built on demand here when BaseSchema is still
            ' empty.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The IsSchemaInitialized guard makes the definition below run once; later calls return
        ' without rebuilding or re-registering the schema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableSchemaDef As New TableSchema.Table("A_LinhaHabilitacaoDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tableSchemaDef.Columns = New TableSchema.TableColumnCollection()
            tableSchemaDef.SchemaName = "dbo"
            'columns

            Dim colvarPk_LinhaHabilitacaoDisciplina As New TableSchema.TableColumn(tableSchemaDef)
            ' The only key column; AutoIncrement means the database supplies its value, so Insert
            ' never sets it, while Update needs it to pick the row to overwrite.
            colvarPk_LinhaHabilitacaoDisciplina.ColumnName = "PK_LinhaHabilitacaoDisciplina"
            colvarPk_LinhaHabilitacaoDisciplina.DataType = DbType.Int32
            colvarPk_LinhaHabilitacaoDisciplina.MaxLength = 0
            colvarPk_LinhaHabilitacaoDisciplina.AutoIncrement = True
            colvarPk_LinhaHabilitacaoDisciplina.IsNullable = False
            colvarPk_LinhaHabilitacaoDisciplina.IsPrimaryKey = True
            colvarPk_LinhaHabilitacaoDisciplina.IsForeignKey = False
            colvarPk_LinhaHabilitacaoDisciplina.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarPk_LinhaHabilitacaoDisciplina)
            
            Dim colvarFk_HabilitacoesProfij As New TableSchema.TableColumn(tableSchemaDef)
            ' The FK_ columns are all non-null Int32 with IsForeignKey False, so the schema
            ' records no relation to other tables for any of them.
            colvarFk_HabilitacoesProfij.ColumnName = "FK_HabilitacoesProfij"
            colvarFk_HabilitacoesProfij.DataType = DbType.Int32
            colvarFk_HabilitacoesProfij.MaxLength = 0
            colvarFk_HabilitacoesProfij.AutoIncrement = False
            colvarFk_HabilitacoesProfij.IsNullable = False
            colvarFk_HabilitacoesProfij.IsPrimaryKey = False
            colvarFk_HabilitacoesProfij.IsForeignKey = False
            colvarFk_HabilitacoesProfij.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFk_HabilitacoesProfij)
            
            Dim colvarFk_Disciplina As New TableSchema.TableColumn(tableSchemaDef)
            colvarFk_Disciplina.ColumnName = "FK_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = False
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFk_Disciplina)
            
            Dim colvarFk_AnoEscolar As New TableSchema.TableColumn(tableSchemaDef)
            colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
            colvarFk_AnoEscolar.DataType = DbType.Int32
            colvarFk_AnoEscolar.MaxLength = 0
            colvarFk_AnoEscolar.AutoIncrement = False
            colvarFk_AnoEscolar.IsNullable = False
            colvarFk_AnoEscolar.IsPrimaryKey = False
            colvarFk_AnoEscolar.IsForeignKey = False
            colvarFk_AnoEscolar.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFk_AnoEscolar)
            
            Dim colvarFk_Turma As New TableSchema.TableColumn(tableSchemaDef)
            colvarFk_Turma.ColumnName = "FK_Turma"
            colvarFk_Turma.DataType = DbType.Int32
            colvarFk_Turma.MaxLength = 0
            colvarFk_Turma.AutoIncrement = False
            colvarFk_Turma.IsNullable = False
            colvarFk_Turma.IsPrimaryKey = False
            colvarFk_Turma.IsForeignKey = False
            colvarFk_Turma.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFk_Turma)
            
            Dim colvarTipoComponente As New TableSchema.TableColumn(tableSchemaDef)
            ' The only required text column: AnsiString of at most 50 characters and not nullable.
            ' Insert and Update pass their value through without checking its length or null.
            colvarTipoComponente.ColumnName = "TipoComponente"
            colvarTipoComponente.DataType = DbType.AnsiString
            colvarTipoComponente.MaxLength = 50
            colvarTipoComponente.AutoIncrement = False
            colvarTipoComponente.IsNullable = False
            colvarTipoComponente.IsPrimaryKey = False
            colvarTipoComponente.IsForeignKey = False
            colvarTipoComponente.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarTipoComponente)
            
            Dim colvarFk_AvaliacaoQuantitativaQualitativa As New TableSchema.TableColumn(tableSchemaDef)
            colvarFk_AvaliacaoQuantitativaQualitativa.ColumnName = "FK_AvaliacaoQuantitativaQualitativa"
            colvarFk_AvaliacaoQuantitativaQualitativa.DataType = DbType.Int32
            colvarFk_AvaliacaoQuantitativaQualitativa.MaxLength = 0
            colvarFk_AvaliacaoQuantitativaQualitativa.AutoIncrement = False
            colvarFk_AvaliacaoQuantitativaQualitativa.IsNullable = False
            colvarFk_AvaliacaoQuantitativaQualitativa.IsPrimaryKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa.IsForeignKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(tableSchemaDef)
            ' The four audit columns (CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) are nullable,
            ' unlike the key columns above.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(tableSchemaDef)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(tableSchemaDef)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(tableSchemaDef)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarModifiedBy)
            
            Dim colvarNota As New TableSchema.TableColumn(tableSchemaDef)
            ' Nota holds up to 50 ANSI characters and NotaDescricao holds up to 250; both are
            ' nullable.
            colvarNota.ColumnName = "Nota"
            colvarNota.DataType = DbType.AnsiString
            colvarNota.MaxLength = 50
            colvarNota.AutoIncrement = False
            colvarNota.IsNullable = True
            colvarNota.IsPrimaryKey = False
            colvarNota.IsForeignKey = False
            colvarNota.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarNota)
            
            Dim colvarNotaDescricao As New TableSchema.TableColumn(tableSchemaDef)
            colvarNotaDescricao.ColumnName = "NotaDescricao"
            colvarNotaDescricao.DataType = DbType.AnsiString
            colvarNotaDescricao.MaxLength = 250
            colvarNotaDescricao.AutoIncrement = False
            colvarNotaDescricao.IsNullable = True
            colvarNotaDescricao.IsPrimaryKey = False
            colvarNotaDescricao.IsForeignKey = False
            colvarNotaDescricao.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarNotaDescricao)
            
            Dim colvarNotaPositiva As New TableSchema.TableColumn(tableSchemaDef)
            ' A nullable Boolean column; its property reads a null as False, and
            ' NotaPositivaHasValue tells a stored False apart from a null.
            colvarNotaPositiva.ColumnName = "NotaPositiva"
            colvarNotaPositiva.DataType = DbType.Boolean
            colvarNotaPositiva.MaxLength = 0
            colvarNotaPositiva.AutoIncrement = False
            colvarNotaPositiva.IsNullable = True
            colvarNotaPositiva.IsPrimaryKey = False
            colvarNotaPositiva.IsForeignKey = False
            colvarNotaPositiva.IsReadOnly = False
            
            tableSchemaDef.Columns.Add(colvarNotaPositiva)
            
            ' The order of the Add calls fixes the indices 0 to 13 used by the column accessor
            ' properties, so inserting or reordering a column here shifts those properties.
            BaseSchema = tableSchemaDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_LinhaHabilitacaoDisciplina",tableSchemaDef)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so the schema is built if no instance has been
    ''' created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return new Query(Schema)
    End Function
    
#End Region

#Region "Props"
          
    ''' <summary>
    ''' The XmlAttribute names match the property names. Each getter and setter goes through the
    ''' column-name string in Columns, not through a field.
    ''' </summary>
    <XmlAttribute("Pk_LinhaHabilitacaoDisciplina")>
    Public Property Pk_LinhaHabilitacaoDisciplina As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaHabilitacaoDisciplina)
        End Get
        Set(ByVal value As Integer)
            ' Setting the key directly is what Update relies on to name the row it overwrites.
            SetColumnValue(Columns.Pk_LinhaHabilitacaoDisciplina, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Each of these integer FK properties reads and writes its non-null Int32 column; none of them
    ''' checks that the referenced row exists.
    ''' </summary>
    <XmlAttribute("Fk_HabilitacoesProfij")>
    Public Property Fk_HabilitacoesProfij As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_HabilitacoesProfij)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_HabilitacoesProfij, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_Disciplina")>
    Public Property Fk_Disciplina As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_AnoEscolar")>
    Public Property Fk_AnoEscolar As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_AnoEscolar)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AnoEscolar, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_Turma")>
    Public Property Fk_Turma As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Stores the string as given; the 50-character limit exists only in the schema definition.
    ''' </summary>
    <XmlAttribute("TipoComponente")>
    Public Property TipoComponente As String 
        Get
            Return GetColumnValue(Of String)(Columns.TipoComponente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoComponente, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa")>
    Public Property Fk_AvaliacaoQuantitativaQualitativa As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_AvaliacaoQuantitativaQualitativa)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A null CreatedOn reads as 1 January 1900. For example, a row saved with CreatedOn NULL
    ''' returns DateTime(1900, 1, 1) here while CreatedOnHasValue returns False, so callers need the
    ''' flag to tell a real date from a missing one.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If result IsNot Nothing Then
                Return result.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The setter always stores a non-null date; the only way to write null is to set
            ' CreatedOnHasValue to False.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Left out of XML so that only CreatedOn is serialized; it only reports or changes whether the
    ''' column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to Nothing. True on a null column stores the 1900-01-01
            ' sentinel. True on a column that already has a date leaves that date unchanged.
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String 
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Same null handling as CreatedOn: a null column reads as 1 January 1900, and
    ''' ModifiedOnHasValue distinguishes that case.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If result IsNot Nothing Then
                Return result.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Always writes a non-null date; clearing goes through ModifiedOnHasValue.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as CreatedOnHasValue: False stores Nothing, True fills a null column with
            ' 1900-01-01, and True on an existing date does nothing.
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Plain nullable text; the getter returns Nothing when the column is null.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String 
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Nota and NotaDescricao return Nothing for null columns and have no HasValue companions,
    ''' unlike the date and Boolean columns.
    ''' </summary>
    <XmlAttribute("Nota")>
    Public Property Nota As String 
        Get
            Return GetColumnValue(Of String)(Columns.Nota)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota, value)
        End Set
    End Property
      
    <XmlAttribute("NotaDescricao")>
    Public Property NotaDescricao As String 
        Get
            Return GetColumnValue(Of String)(Columns.NotaDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaDescricao, value)
        End Set
    End Property
      
    <XmlAttribute("NotaPositiva")>
    Public Property NotaPositiva As Boolean
        Get
            ' A null column reads as False, the same value as a stored False.
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
            If result IsNot Nothing Then
                Return result.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Always writes a concrete True or False; only NotaPositivaHasValue can set it back to
            ' null.
            SetColumnValue(Columns.NotaPositiva, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NotaPositivaHasValue As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.NotaPositiva).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' After setting this to True on a null column, NotaPositiva reads False and
            ' NotaPositivaHasValue reads True, because False has been stored.
            Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
            If Not value Then
                SetColumnValue(Columns.NotaPositiva, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.NotaPositiva, False)
            End If
        End Set
    End Property
    
#End Region
    

    
    '''<summary>
    '''Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(varFk_HabilitacoesProfij As Integer, varFk_Disciplina As Integer, varFk_AnoEscolar As Integer, varFk_Turma As Integer, varTipoComponente As String, varFk_AvaliacaoQuantitativaQualitativa As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varNota As String, varNotaDescricao As String, varNotaPositiva As Boolean)
        ' The parameterless constructor marks the item new, so the Save below inserts a row; the
        ' key is left to the database. Because the date parameters are non-nullable DateTime, rows
        ' written here never have a null CreatedOn or ModifiedOn.
        Dim item As New LinhaHabilitacaoDisciplina()
        
        item.Fk_HabilitacoesProfij = varFk_HabilitacoesProfij
        
        item.Fk_Disciplina = varFk_Disciplina
        
        item.Fk_AnoEscolar = varFk_AnoEscolar
        
        item.Fk_Turma = varFk_Turma
        
        item.TipoComponente = varTipoComponente
        
        item.Fk_AvaliacaoQuantitativaQualitativa = varFk_AvaliacaoQuantitativaQualitativa
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Nota = varNota
        
        item.NotaDescricao = varNotaDescricao
        
        item.NotaPositiva = varNotaPositiva
        
        ' The user name given to Save comes from the web request's user identity when an
        ' HttpContext exists, and otherwise from the current thread's principal, so the method
        ' also runs outside a web request.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    '''Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_LinhaHabilitacaoDisciplina As Integer, varFk_HabilitacoesProfij As Integer, varFk_Disciplina As Integer, varFk_AnoEscolar As Integer, varFk_Turma As Integer, varTipoComponente As String, varFk_AvaliacaoQuantitativaQualitativa As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varNota As String, varNotaDescricao As String, varNotaPositiva As Boolean)
        ' Builds a fresh object instead of loading the row, and assigns every column from the
        ' parameters. Callers must therefore pass all current values, not only the ones that
        ' changed, or the others are overwritten.
        Dim item As New LinhaHabilitacaoDisciplina()
        
        item.Pk_LinhaHabilitacaoDisciplina = varPk_LinhaHabilitacaoDisciplina
        
        item.Fk_HabilitacoesProfij = varFk_HabilitacoesProfij
        
        item.Fk_Disciplina = varFk_Disciplina
        
        item.Fk_AnoEscolar = varFk_AnoEscolar
        
        item.Fk_Turma = varFk_Turma
        
        item.TipoComponente = varTipoComponente
        
        item.Fk_AvaliacaoQuantitativaQualitativa = varFk_AvaliacaoQuantitativaQualitativa
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Nota = varNota
        
        item.NotaDescricao = varNotaDescricao
        
        item.NotaPositiva = varNotaPositiva
        
        ' The constructor marked the item new; switching IsNew off makes Save write an update
        ' keyed by Pk_LinhaHabilitacaoDisciplina instead of inserting a duplicate.
        item.IsNew = False
        
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#Region "Schema Accessor"

    ''' <summary>
    ''' Each accessor returns a column by its position in the schema (the key is 0, and NotaPositiva
    ''' is 13), not by name, so these indices must follow the order of the Add calls in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaHabilitacaoDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_HabilitacoesProfijColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property TipoComponenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every property getter and setter; the string values
    ''' match the ColumnName settings in GetTableSchema, including the upper-case PK_/FK_ prefixes.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        Public Shared Pk_LinhaHabilitacaoDisciplina As String = "PK_LinhaHabilitacaoDisciplina"
        Public Shared Fk_HabilitacoesProfij As String = "FK_HabilitacoesProfij"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared TipoComponente As String = "TipoComponente"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa As String = "FK_AvaliacaoQuantitativaQualitativa"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Nota As String = "Nota"
        Public Shared NotaDescricao As String = "NotaDescricao"
        Public Shared NotaPositiva As String = "NotaPositiva"
    End Structure
#End Region
    
End Class
End Namespace
