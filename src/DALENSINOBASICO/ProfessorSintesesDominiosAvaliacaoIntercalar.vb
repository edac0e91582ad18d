' Maps one table row to an ActiveRecord object, exposing each of its 14 columns as a typed
' property that reads and writes the base class's column values by name. The table schema is built
' lazily once, stored in BaseSchema and registered with the "SubSonicProviderEnsinoBasico"
' provider, so every constructor, the Schema property and CreateQuery go through SetSQLProps
' first. Nullable integer, date and boolean columns are exposed as non-nullable values, with a
' companion HasValue property that tells a stored NULL from a real 0, 1900-01-01 or False. The
' shared Insert and Update helpers fill a fresh object from parameters and save it under the
' current web or thread identity name.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' ActiveRecord class for the P_ProfessorSintesesDominiosAvaliacaoIntercalar table.
''' </summary>
<Serializable> _
Public Class ProfessorSintesesDominiosAvaliacaoIntercalar
    Inherits ActiveRecord(Of ProfessorSintesesDominiosAvaliacaoIntercalar)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved row: the schema is ensured first so column lookups work, then the class
    ''' defaults are applied, and MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Applies ForceDefaults only when asked; with False, neither ForceDefaults nor SetDefaults
    ''' runs before MarkNew, so no defaults are applied.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub

    ''' <summary>
    ''' Single point through which the loading constructors apply SetDefaults before they fill in
    ''' values.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key; defaults are set first and then overwritten by
    ''' whatever LoadByKey reads, and MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
     LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by an arbitrary column, where columnName should be a database name such as those in
    ''' the Columns structure (e.g. "FK_Avaliacao"), not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared and idempotent, because GetTableSchema returns at once once IsSchemaInitialized is
    ''' set, so calling this from every constructor costs only a flag check after the first time.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor: the first read builds the schema if no constructor has run yet, which lets
    ''' shared members such as CreateQuery and the column properties work without an instance.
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
    ''' Builds the column metadata once per process; the order of the Columns.Add calls below fixes
    ''' the indexes that the typed column properties rely on, so inserting or reordering a column
    ''' shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
      If Not IsSchemaInitialized Then        
        'Schema declaration
        Dim schemaTable As TableSchema.Table
        ' The table is bound to the provider named here, and the same name is used below to
        ' register the schema, so the two strings must stay equal.
        schemaTable = New TableSchema.Table("P_ProfessorSintesesDominiosAvaliacaoIntercalar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        schemaTable.Columns = New TableSchema.TableColumnCollection()
        schemaTable.SchemaName = "dbo"
        'columns
        
        Dim colvarPkProfessorSinteseDominioAvaliacaoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.ColumnName = "PK_ProfessorSinteseDominioAvaliacaoIntercalar"
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.DataType = DbType.Int32
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.MaxLength = 0
        ' The key is generated by the database, so Insert never assigns it and a new object
        ' carries no key until it is saved.
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.AutoIncrement = True
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.IsNullable = False
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.IsPrimaryKey = True
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.IsForeignKey = False
        colvarPkProfessorSinteseDominioAvaliacaoIntercalar.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarPkProfessorSinteseDominioAvaliacaoIntercalar)
        
        Dim colvarFkAreaParametroCurriculoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarFkAreaParametroCurriculoDisciplina.ColumnName = "FK_AreaParametroCurriculoDisciplina"
        colvarFkAreaParametroCurriculoDisciplina.DataType = DbType.Int32
        colvarFkAreaParametroCurriculoDisciplina.MaxLength = 0
        colvarFkAreaParametroCurriculoDisciplina.AutoIncrement = False
        colvarFkAreaParametroCurriculoDisciplina.IsNullable = True
        colvarFkAreaParametroCurriculoDisciplina.IsPrimaryKey = False
        ' None of the FK_ columns is flagged as a foreign key or marked non-nullable in this
        ' schema, so each of them may be NULL.
        colvarFkAreaParametroCurriculoDisciplina.IsForeignKey = False
        colvarFkAreaParametroCurriculoDisciplina.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarFkAreaParametroCurriculoDisciplina)
        
        Dim colvarFkAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
        colvarFkAvaliacao.DataType = DbType.Int32
        colvarFkAvaliacao.MaxLength = 0
        colvarFkAvaliacao.AutoIncrement = False
        colvarFkAvaliacao.IsNullable = True
        colvarFkAvaliacao.IsPrimaryKey = False
        colvarFkAvaliacao.IsForeignKey = False
        colvarFkAvaliacao.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarFkAvaliacao)
        
        Dim colvarFkLinhaMatriculaNotasIntercalares As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarFkLinhaMatriculaNotasIntercalares.ColumnName = "FK_LinhaMatriculaNotasIntercalares"
        colvarFkLinhaMatriculaNotasIntercalares.DataType = DbType.Int32
        colvarFkLinhaMatriculaNotasIntercalares.MaxLength = 0
        colvarFkLinhaMatriculaNotasIntercalares.AutoIncrement = False
        colvarFkLinhaMatriculaNotasIntercalares.IsNullable = True
        colvarFkLinhaMatriculaNotasIntercalares.IsPrimaryKey = False
        colvarFkLinhaMatriculaNotasIntercalares.IsForeignKey = False
        colvarFkLinhaMatriculaNotasIntercalares.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarFkLinhaMatriculaNotasIntercalares)
        
        Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarPeriodo.ColumnName = "Periodo"
        colvarPeriodo.DataType = DbType.Int32
        colvarPeriodo.MaxLength = 0
        colvarPeriodo.AutoIncrement = False
        colvarPeriodo.IsNullable = True
        colvarPeriodo.IsPrimaryKey = False
        colvarPeriodo.IsForeignKey = False
        colvarPeriodo.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarPeriodo)
        
        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarCreatedOn.ColumnName = "CreatedOn"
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
        ' CreatedBy and ModifiedBy are AnsiString columns limited to 50 characters, the same limit
        ' that Nota has.
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 50
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarCreatedBy)
        
        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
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
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 50
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarModifiedBy)
        
        Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarNota.ColumnName = "Nota"
        colvarNota.DataType = DbType.AnsiString
        colvarNota.MaxLength = 50
        colvarNota.AutoIncrement = False
        colvarNota.IsNullable = True
        colvarNota.IsPrimaryKey = False
        colvarNota.IsForeignKey = False
        colvarNota.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarNota)
        
        Dim colvarNotaDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarNotaDescricao.ColumnName = "NotaDescricao"
        colvarNotaDescricao.DataType = DbType.AnsiString
        ' Allows up to 250 characters, five times the length of Nota.
        colvarNotaDescricao.MaxLength = 250
        colvarNotaDescricao.AutoIncrement = False
        colvarNotaDescricao.IsNullable = True
        colvarNotaDescricao.IsPrimaryKey = False
        colvarNotaDescricao.IsForeignKey = False
        colvarNotaDescricao.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarNotaDescricao)
        
        Dim colvarNotaPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarNotaPositiva.ColumnName = "NotaPositiva"
        ' Boolean column that may hold NULL; the NotaPositiva property maps NULL to False and
        ' NotaPositivaHasValue tells the two apart.
        colvarNotaPositiva.DataType = DbType.Boolean
        colvarNotaPositiva.MaxLength = 0
        colvarNotaPositiva.AutoIncrement = False
        colvarNotaPositiva.IsNullable = True
        colvarNotaPositiva.IsPrimaryKey = False
        colvarNotaPositiva.IsForeignKey = False
        colvarNotaPositiva.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarNotaPositiva)
        
        Dim colvarAppItem As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarAppItem.ColumnName = "AppItem"
        colvarAppItem.DataType = DbType.Int32
        colvarAppItem.MaxLength = 0
        colvarAppItem.AutoIncrement = False
        colvarAppItem.IsNullable = True
        colvarAppItem.IsPrimaryKey = False
        colvarAppItem.IsForeignKey = False
        colvarAppItem.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarAppItem)
        
        Dim colvarSintese As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
        colvarSintese.ColumnName = "Sintese"
        colvarSintese.DataType = DbType.AnsiString
        ' Sintese is the widest text column, at 2000 characters; it is the last one added, so its
        ' index is 13.
        colvarSintese.MaxLength = 2000
        colvarSintese.AutoIncrement = False
        colvarSintese.IsNullable = True
        colvarSintese.IsPrimaryKey = False
        colvarSintese.IsForeignKey = False
        colvarSintese.IsReadOnly = False
        
        schemaTable.Columns.Add(colvarSintese)
        
        ' BaseSchema is assigned before the provider registration, so Schema returns this table
        ' from here on; registering it under the table name is what later queries use to find it.
        BaseSchema = schemaTable
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesDominiosAvaliacaoIntercalar",schemaTable)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a Query over this table, and reading Schema ensures it is initialised before the
    ''' query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    ''' <summary>
    ''' The primary key value; on a new, unsaved object it is whatever the column holds before the
    ''' database generates it.
    ''' </summary>
    <XmlAttribute("Pk_ProfessorSinteseDominioAvaliacaoIntercalar")> _
    Public Property Pk_ProfessorSinteseDominioAvaliacaoIntercalar As Integer
      Get
        Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSinteseDominioAvaliacaoIntercalar)
      End Get
      Set(ByVal value As Integer) 
         SetColumnValue(Columns.Pk_ProfessorSinteseDominioAvaliacaoIntercalar, Value)
      End Set
    End Property
      ''' <summary>
      ''' A NULL column makes "Return Nothing" yield 0 in an Integer property, so a read of 0 can
      ''' mean NULL or a stored 0, and only Fk_AreaParametroCurriculoDisciplinaHasValue separates
      ''' them.
      ''' </summary>
      <XmlAttribute("Fk_AreaParametroCurriculoDisciplina")> _
      Public Property Fk_AreaParametroCurriculoDisciplina As Integer
           Get
             If GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoDisciplina) Is Nothing Then
                return Nothing
             Else
               Return GetColumnValue(Of Integer)(Columns.Fk_AreaParametroCurriculoDisciplina)
             End If
         End Get
           Set(ByVal value As Integer) 
              SetColumnValue(Columns.Fk_AreaParametroCurriculoDisciplina,value)
           End Set
        End Property
        ''' <summary>
        ''' Ignored by XML serialization, so serialized output carries only the value attribute,
        ''' where a NULL already appears as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AreaParametroCurriculoDisciplinaHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoDisciplina) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 ' False writes NULL; True on a NULL column writes 0; True on a column that has a
                 ' value leaves it alone. "Not colValue IsNot Nothing" parses as Not (colValue
                 ' IsNot Nothing), meaning the column is NULL. Example: column 7, set True, stays
                 ' 7; column NULL, set True, becomes 0.
                 Dim colValue as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoDisciplina)
                 IF (Not value) Then
                   SetColumnValue(Columns.Fk_AreaParametroCurriculoDisciplina, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.Fk_AreaParametroCurriculoDisciplina, 0)
                 End IF
              End Set
         End Property
    ''' <summary>
    ''' Same nullable pattern as above: a NULL FK_Avaliacao reads as 0 and Fk_AvaliacaoHasValue
    ''' returns False.
    ''' </summary>
    <XmlAttribute("Fk_Avaliacao")> _
      Public Property Fk_Avaliacao As Integer
           Get
             If GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao) Is Nothing Then
                return Nothing
             Else
               Return GetColumnValue(Of Integer)(Columns.Fk_Avaliacao)
             End If
         End Get
           Set(ByVal value As Integer) 
              SetColumnValue(Columns.Fk_Avaliacao,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_AvaliacaoHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 ' Setting False clears the column to NULL, and setting True only fills a NULL
                 ' column with 0, so an existing value is never reset.
                 Dim colValue as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao)
                 IF (Not value) Then
                   SetColumnValue(Columns.Fk_Avaliacao, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.Fk_Avaliacao, 0)
                 End IF
              End Set
         End Property
    ''' <summary>
    ''' A NULL FK_LinhaMatriculaNotasIntercalares reads as 0; check
    ''' Fk_LinhaMatriculaNotasIntercalaresHasValue before treating 0 as a real key.
    ''' </summary>
    <XmlAttribute("Fk_LinhaMatriculaNotasIntercalares")> _
      Public Property Fk_LinhaMatriculaNotasIntercalares As Integer
           Get
             If GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNotasIntercalares) Is Nothing Then
                return Nothing
             Else
               Return GetColumnValue(Of Integer)(Columns.Fk_LinhaMatriculaNotasIntercalares)
             End If
         End Get
           Set(ByVal value As Integer) 
              SetColumnValue(Columns.Fk_LinhaMatriculaNotasIntercalares,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_LinhaMatriculaNotasIntercalaresHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNotasIntercalares) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 Dim colValue as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNotasIntercalares)
                 IF (Not value) Then
                   SetColumnValue(Columns.Fk_LinhaMatriculaNotasIntercalares, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.Fk_LinhaMatriculaNotasIntercalares, 0)
                 End IF
              End Set
         End Property
    ''' <summary>
    ''' A NULL Periodo reads as 0, which cannot be told from a stored 0 without PeriodoHasValue.
    ''' </summary>
    <XmlAttribute("Periodo")> _
      Public Property Periodo As Integer
           Get
             If GetColumnValue(Of Integer?)(Columns.Periodo) Is Nothing Then
                return Nothing
             Else
               Return GetColumnValue(Of Integer)(Columns.Periodo)
             End If
         End Get
           Set(ByVal value As Integer) 
              SetColumnValue(Columns.Periodo,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property PeriodoHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Integer?)(Columns.Periodo) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 Dim colValue as Integer? = GetColumnValue(Of Integer?)(Columns.Periodo)
                 IF (Not value) Then
                   SetColumnValue(Columns.Periodo, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.Periodo, 0)
                 End IF
              End Set
         End Property
    ''' <summary>
    ''' A NULL date is returned as 1 January 1900 instead of failing the conversion; the Date? to
    ''' Date conversion on return relies on Option Strict Off.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
      Public Property CreatedOn As Date
           Get
             Dim t As Date?
            t = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If (t Is Nothing) Then
                Return New Date(1900, 1, 1)
            End If
            Return t
         End Get
           Set(ByVal value As Date) 
              SetColumnValue(Columns.CreatedOn,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 ' Setting True on a NULL column stores the same 1900-01-01 value that the getter
                 ' returns for NULL, so both paths give the same reading.
                 Dim colValue as Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                 IF (Not value) Then
                   SetColumnValue(Columns.CreatedOn, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                 End IF
              End Set
         End Property
    ''' <summary>
    ''' Plain pass-through with no null handling, unlike the value-type properties.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
      Public Property CreatedBy As String
           Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
         End Get
           Set(ByVal value As String) 
              SetColumnValue(Columns.CreatedBy,value)
           End Set
        End Property
    ''' <summary>
    ''' Same 1900-01-01 mapping for NULL as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
      Public Property ModifiedOn As Date
           Get
             Dim t As Date?
            t = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If (t Is Nothing) Then
                Return New Date(1900, 1, 1)
            End If
            Return t
         End Get
           Set(ByVal value As Date) 
              SetColumnValue(Columns.ModifiedOn,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 ' False writes NULL; True writes 1900-01-01 only when the column is NULL.
                 Dim colValue as Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                 IF (Not value) Then
                   SetColumnValue(Columns.ModifiedOn, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                 End IF
              End Set
         End Property
    <XmlAttribute("ModifiedBy")> _
      Public Property ModifiedBy As String
           Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
         End Get
           Set(ByVal value As String) 
              SetColumnValue(Columns.ModifiedBy,value)
           End Set
        End Property
    ''' <summary>
    ''' Nota is kept as text, not as a number, up to 50 characters.
    ''' </summary>
    <XmlAttribute("Nota")> _
      Public Property Nota As String
           Get
            Return GetColumnValue(Of String)(Columns.Nota)
         End Get
           Set(ByVal value As String) 
              SetColumnValue(Columns.Nota,value)
           End Set
        End Property
    <XmlAttribute("NotaDescricao")> _
      Public Property NotaDescricao As String
           Get
            Return GetColumnValue(Of String)(Columns.NotaDescricao)
         End Get
           Set(ByVal value As String) 
              SetColumnValue(Columns.NotaDescricao,value)
           End Set
        End Property
    ''' <summary>
    ''' NULL reads as False, so False from this property alone does not show whether a value was
    ''' stored.
    ''' </summary>
    <XmlAttribute("NotaPositiva")> _
      Public Property NotaPositiva As Boolean
           Get
             If GetColumnValue(Of Boolean?)(Columns.NotaPositiva) Is Nothing Then
                return False
             Else
               Return GetColumnValue(Of Boolean)(Columns.NotaPositiva)
             End If
         End Get
           Set(ByVal value As Boolean) 
              SetColumnValue(Columns.NotaPositiva,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property NotaPositivaHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Boolean?)(Columns.NotaPositiva) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 ' Setting True on a NULL column stores False, not True; it only turns NULL into a
                 ' stored value.
                 Dim colValue as Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
                 IF (Not value) Then
                   SetColumnValue(Columns.NotaPositiva, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.NotaPositiva, False)
                 End IF
              End Set
         End Property
    ''' <summary>
    ''' NULL reads as 0; AppItemHasValue separates NULL from a stored 0.
    ''' </summary>
    <XmlAttribute("AppItem")> _
      Public Property AppItem As Integer
           Get
             If GetColumnValue(Of Integer?)(Columns.AppItem) Is Nothing Then
                return Nothing
             Else
               Return GetColumnValue(Of Integer)(Columns.AppItem)
             End If
         End Get
           Set(ByVal value As Integer) 
              SetColumnValue(Columns.AppItem,value)
           End Set
        End Property
        <XmlIgnore()> _
        Public Property AppItemHasValue() As Boolean
              Get
                 If (GetColumnValue(Of Integer?)(Columns.AppItem) Is Nothing) then
                       Return false
                 Else
                       Return true
                 End IF
              End Get
              Set(ByVal value As Boolean)
                 ' Same rules as the other integer HasValue setters: False clears to NULL, True
                 ' fills NULL with 0.
                 Dim colValue as Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
                 IF (Not value) Then
                   SetColumnValue(Columns.AppItem, Nothing)
                 ElseIf ((value) And (Not colValue IsNot Nothing)) Then
                   SetColumnValue(Columns.AppItem, 0)
                 End IF
              End Set
         End Property
   
#End Region

    ''' <summary>
    ''' Inserts a record
    ''' </summary>
    Public Shared Sub Insert(varFk_AreaParametroCurriculoDisciplina As Integer,varFk_Avaliacao As Integer,varFk_LinhaMatriculaNotasIntercalares As Integer,varPeriodo As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varNota As String,varNotaDescricao As String,varNotaPositiva As Boolean,varAppItem As Integer)
        ' Builds a new object through the parameterless constructor, so defaults are set and it is
        ' marked new; the key is left for the database to generate. Sintese is not a parameter and
        ' is not assigned here.
        Dim item As New ProfessorSintesesDominiosAvaliacaoIntercalar()
        
            item.Fk_AreaParametroCurriculoDisciplina = varFk_AreaParametroCurriculoDisciplina
        
            item.Fk_Avaliacao = varFk_Avaliacao
        
            item.Fk_LinhaMatriculaNotasIntercalares = varFk_LinhaMatriculaNotasIntercalares
        
            item.Periodo = varPeriodo
        
            ' Each value assigned this way is stored as a real value, so a 0 key or a 1900-01-01
            ' date passed in is saved as that value, not as NULL.
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.Nota = varNota
        
            item.NotaDescricao = varNotaDescricao
        
            item.NotaPositiva = varNotaPositiva
        
            item.AppItem = varAppItem
        
        ' Outside a web request HttpContext.Current is Nothing, so the name falls back to the
        ' thread's current principal; either way the name is passed to Save.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record
    ''' </summary>
    Public Shared Sub Update(varPk_ProfessorSinteseDominioAvaliacaoIntercalar As Integer,varFk_AreaParametroCurriculoDisciplina As Integer,varFk_Avaliacao As Integer,varFk_LinhaMatriculaNotasIntercalares As Integer,varPeriodo As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varNota As String,varNotaDescricao As String,varNotaPositiva As Boolean,varAppItem As Integer)
        ' Writes the row without loading it first: the object starts new, gets the caller's key
        ' and every value parameter, and is then flagged as existing.
        Dim item As New ProfessorSintesesDominiosAvaliacaoIntercalar()
        
            item.Pk_ProfessorSinteseDominioAvaliacaoIntercalar = varPk_ProfessorSinteseDominioAvaliacaoIntercalar
        
            item.Fk_AreaParametroCurriculoDisciplina = varFk_AreaParametroCurriculoDisciplina
        
            item.Fk_Avaliacao = varFk_Avaliacao
        
            item.Fk_LinhaMatriculaNotasIntercalares = varFk_LinhaMatriculaNotasIntercalares
        
            item.Periodo = varPeriodo
        
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.Nota = varNota
        
            item.NotaDescricao = varNotaDescricao
        
            item.NotaPositiva = varNotaPositiva
        
            item.AppItem = varAppItem
        
        ' Clearing IsNew is what makes Save treat the object as an existing row, keyed by the Pk
        ' value set above, instead of inserting it; it must come before Save.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"
    ''' <summary>
    ''' Each typed column property reads the schema by position, so index 0 matches the first column
    ''' added in GetTableSchema; these indexes must follow that order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProfessorSinteseDominioAvaliacaoIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AreaParametroCurriculoDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_LinhaMatriculaNotasIntercalaresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is the fifth column added, Periodo, after the three FK_ columns.
    ''' </summary>
    Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
        Get
            ' Index 9 matches Nota, the tenth Columns.Add call.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is AppItem, the second-to-last column added.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property SinteseColumn() As TableSchema.TableColumn
        Get
            ' Index 13 works only because Sintese is added last in GetTableSchema.
            Return Schema.Columns(13)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Pass-through string property declared after the typed column region; it is set only through
    ''' this property, since neither Insert nor Update takes it.
    ''' </summary>
    <XmlAttribute("Sintese")> _
      Public Property Sintese As String
           Get
            Return GetColumnValue(Of String)(Columns.Sintese)
         End Get
           Set(ByVal value As String) 
              SetColumnValue(Columns.Sintese,value)
           End Set
        End Property
    
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every property accessor and available to
    ''' LoadByParam; the member names differ in case from the stored names (Pk_ vs PK_), so the
    ''' string, not the member name, is what the database sees.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A VB Structure must declare at least one instance member; this field is the only one,
        ''' and all column names are shared.
        ''' </summary>
        Dim x As Integer
        
        
        ''' <summary>
        ''' These are shared, writable fields rather than constants, so assigning one at run time
        ''' changes the column every property uses; each value must equal the ColumnName given in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared Pk_ProfessorSinteseDominioAvaliacaoIntercalar As String = "PK_ProfessorSinteseDominioAvaliacaoIntercalar"
        Public Shared Fk_AreaParametroCurriculoDisciplina As String = "FK_AreaParametroCurriculoDisciplina"
        Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
        Public Shared Fk_LinhaMatriculaNotasIntercalares As String = "FK_LinhaMatriculaNotasIntercalares"
        Public Shared Periodo As String = "Periodo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Nota As String = "Nota"
        Public Shared NotaDescricao As String = "NotaDescricao"
        Public Shared NotaPositiva As String = "NotaPositiva"
        Public Shared AppItem As String = "AppItem"
        Public Shared Sintese As String = "Sintese"
    End Structure
    
#End Region
End Class
End Namespace
