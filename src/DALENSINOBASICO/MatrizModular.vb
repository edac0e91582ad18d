' Maps rows of the dbo.C_MatrizModular table to a SubSonic active record. A shared schema lists
' fourteen columns in a fixed order and is built once, the first time it is needed. Typed
' properties read and write those columns through the name strings in the Columns structure, and
' the typed column accessors pick them by position. Every constructor builds the schema before it
' touches any value. Nullable columns get a value property that turns null into a default, plus a
' HasValue property that reads or sets the null. The shared Insert and Update helpers fill a fresh
' instance from their arguments and save it under the current user's name.
Option Strict Off
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System
Imports System.Xml.Serialization




Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Controller class for C_MatrizModular
''' </summary>
<Serializable> _
Public Class MatrizModular
    Inherits ActiveRecord(Of MatrizModular)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Order matters here: the schema must exist before defaults are applied. MarkNew comes last so
    ''' that a later Save inserts a new row instead of updating one.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
    ''' useDatabaseDefaults is False, no defaults of any kind are applied, but the record is still
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Thin wrapper so that three constructors share one way of applying the base class defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Defaults are set first and then overwritten by whatever LoadByKey reads for the primary key
    ''' value. MarkNew is not called, so the loaded state comes from the base class.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' columnName should be one of the strings in the Columns structure, because those are the
    ''' names registered in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first, so BaseSchema is filled before any GetColumnValue or
    ''' SetColumnValue runs on the instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema on first access. This lets the shared members such as CreateQuery
    ''' and the typed column accessors work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        If BaseSchema Is Nothing Then
          SetSQLProps
        End If
        Return BaseSchema
      End Get
    End Property
    
    ''' <summary>
    ''' The IsSchemaInitialized guard means the column list is built and registered only once. Later
    ''' calls return without doing anything.
    ''' </summary>
    Private Shared Sub GetTableSchema()
      If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("C_MatrizModular", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        schema.Columns = New TableSchema.TableColumnCollection
        schema.SchemaName = "dbo"
        'columns
        
        Dim colvarPk_MatrizModular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPk_MatrizModular.ColumnName = "PK_MatrizModular"
        colvarPk_MatrizModular.DataType = DbType.Int32
        colvarPk_MatrizModular.MaxLength = 0
        ' Auto-increment means the database supplies the key on insert. For that reason Insert
        ' never assigns Pk_MatrizModular.
        colvarPk_MatrizModular.AutoIncrement = true
        colvarPk_MatrizModular.IsNullable = false
        colvarPk_MatrizModular.IsPrimaryKey = true
        colvarPk_MatrizModular.IsForeignKey = false
        colvarPk_MatrizModular.IsReadOnly = false
        schema.Columns.Add(colvarPk_MatrizModular)
        
        Dim colvarFk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_Curso.ColumnName = "FK_Curso"
        colvarFk_Curso.DataType = DbType.Int32
        colvarFk_Curso.MaxLength = 0
        colvarFk_Curso.AutoIncrement = false
        ' Nullable, so the Fk_Curso property maps null to 0 and Fk_CursoHasValue exposes the null
        ' itself.
        colvarFk_Curso.IsNullable = true
        colvarFk_Curso.IsPrimaryKey = false
        ' Declared with IsForeignKey False despite the FK_ prefix, so the schema records no
        ' relation for this column.
        colvarFk_Curso.IsForeignKey = false
        colvarFk_Curso.IsReadOnly = false
        schema.Columns.Add(colvarFk_Curso)
        
        Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarOrdem.ColumnName = "Ordem"
        colvarOrdem.DataType = DbType.Int32
        colvarOrdem.MaxLength = 0
        colvarOrdem.AutoIncrement = false
        colvarOrdem.IsNullable = true
        colvarOrdem.IsPrimaryKey = false
        colvarOrdem.IsForeignKey = false
        colvarOrdem.IsReadOnly = false
        schema.Columns.Add(colvarOrdem)
        
        Dim colvarFk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_Modulo.ColumnName = "FK_Modulo"
        colvarFk_Modulo.DataType = DbType.Int32
        colvarFk_Modulo.MaxLength = 0
        colvarFk_Modulo.AutoIncrement = false
        colvarFk_Modulo.IsNullable = true
        colvarFk_Modulo.IsPrimaryKey = false
        colvarFk_Modulo.IsForeignKey = false
        colvarFk_Modulo.IsReadOnly = false
        schema.Columns.Add(colvarFk_Modulo)
        
        Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCategoria.ColumnName = "Categoria"
        ' AnsiString maps to a non-Unicode text column. MaxLength 255 is the length recorded for
        ' it in the schema.
        colvarCategoria.DataType = DbType.AnsiString
        colvarCategoria.MaxLength = 255
        colvarCategoria.AutoIncrement = false
        colvarCategoria.IsNullable = true
        colvarCategoria.IsPrimaryKey = false
        colvarCategoria.IsForeignKey = false
        colvarCategoria.IsReadOnly = false
        schema.Columns.Add(colvarCategoria)
        
        Dim colvarSubCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarSubCategoria.ColumnName = "SubCategoria"
        colvarSubCategoria.DataType = DbType.AnsiString
        colvarSubCategoria.MaxLength = 255
        colvarSubCategoria.AutoIncrement = false
        colvarSubCategoria.IsNullable = true
        colvarSubCategoria.IsPrimaryKey = false
        colvarSubCategoria.IsForeignKey = false
        colvarSubCategoria.IsReadOnly = false
        schema.Columns.Add(colvarSubCategoria)
        
        Dim colvarFk_GrupoOpcaoModular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_GrupoOpcaoModular.ColumnName = "FK_GrupoOpcaoModular"
        colvarFk_GrupoOpcaoModular.DataType = DbType.Int32
        colvarFk_GrupoOpcaoModular.MaxLength = 0
        colvarFk_GrupoOpcaoModular.AutoIncrement = false
        colvarFk_GrupoOpcaoModular.IsNullable = true
        colvarFk_GrupoOpcaoModular.IsPrimaryKey = false
        colvarFk_GrupoOpcaoModular.IsForeignKey = false
        colvarFk_GrupoOpcaoModular.IsReadOnly = false
        schema.Columns.Add(colvarFk_GrupoOpcaoModular)
        
        Dim colvarCargaHorariaTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCargaHorariaTotal.ColumnName = "CargaHorariaTotal"
        colvarCargaHorariaTotal.DataType = DbType.Int32
        colvarCargaHorariaTotal.MaxLength = 0
        colvarCargaHorariaTotal.AutoIncrement = false
        ' Not nullable, so the CargaHorariaTotal property reads a plain Integer and has no
        ' HasValue companion.
        colvarCargaHorariaTotal.IsNullable = false
        colvarCargaHorariaTotal.IsPrimaryKey = false
        colvarCargaHorariaTotal.IsForeignKey = false
        colvarCargaHorariaTotal.IsReadOnly = false
        schema.Columns.Add(colvarCargaHorariaTotal)
        
        Dim colvarMostraModuloNaPauta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMostraModuloNaPauta.ColumnName = "MostraModuloNaPauta"
        ' The only Boolean column. It is nullable, so its getter turns null into False.
        colvarMostraModuloNaPauta.DataType = DbType.Boolean
        colvarMostraModuloNaPauta.MaxLength = 0
        colvarMostraModuloNaPauta.AutoIncrement = false
        colvarMostraModuloNaPauta.IsNullable = true
        colvarMostraModuloNaPauta.IsPrimaryKey = false
        colvarMostraModuloNaPauta.IsForeignKey = false
        colvarMostraModuloNaPauta.IsReadOnly = false
        schema.Columns.Add(colvarMostraModuloNaPauta)
        
        Dim colvarVersao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarVersao.ColumnName = "Versao"
        colvarVersao.DataType = DbType.AnsiString
        ' Versao is a text column capped at 50 characters in the schema, the same width as
        ' CreatedBy and ModifiedBy.
        colvarVersao.MaxLength = 50
        colvarVersao.AutoIncrement = false
        colvarVersao.IsNullable = true
        colvarVersao.IsPrimaryKey = false
        colvarVersao.IsForeignKey = false
        colvarVersao.IsReadOnly = false
        schema.Columns.Add(colvarVersao)
        
        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        ' Nullable DateTime. The CreatedOn property turns null into the fixed DateTime built in
        ' its getter.
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = false
        colvarCreatedOn.IsNullable = true
        colvarCreatedOn.IsPrimaryKey = false
        colvarCreatedOn.IsForeignKey = false
        colvarCreatedOn.IsReadOnly = false
        schema.Columns.Add(colvarCreatedOn)
        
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
        
        ' BaseSchema is set before registration, so the Schema property stops rebuilding from this
        ' point on.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_MatrizModular",schema)
      End If
    End Sub
    
    ''' <summary>
    ''' Goes through the Schema property rather than BaseSchema, so calling this first still builds
    ''' the schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    
    ''' <summary>
    ''' Reads as a non-nullable Integer because the key column is declared non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_MatrizModular")> _
    Public Property Pk_MatrizModular() As Integer
      Get
        Return GetColumnValue(Of Integer)(Columns.Pk_MatrizModular)
      End Get
      Set
        SetColumnValue(Columns.Pk_MatrizModular, value)
      End Set
    End Property
    
    
    <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
      Get
        ' A null column reads as 0, so 0 cannot be told apart from null here. Use Fk_CursoHasValue
        ' to tell them apart.
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
        If Not val.HasValue Then
          Return 0
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Fk_Curso, value)
      End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this out of serialization. Setting False writes null. Setting True writes 0
    ''' only when the column is null; for example, a stored 5 stays 5, while a null becomes 0.
    ''' Setting True never overwrites an existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CursoHasValue() As Boolean
      Get
        Return GetColumnValue(Of Integer?)(Columns.Fk_Curso).HasValue
      End Get
      Set
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
        If Value = False Then
          SetColumnValue(Columns.Fk_Curso, Nothing)
        ElseIf Value And Not val.HasValue Then
          SetColumnValue(Columns.Fk_Curso, 0)
        End If
      End Set
    End Property
    
    
    <XmlAttribute("Ordem")> _
    Public Property Ordem() As Integer
      Get
        ' Same null-to-0 rule as Fk_Curso. OrdemHasValue tells a stored 0 from a null.
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
        If Not val.HasValue Then
          Return 0
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ordem, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Same rules as Fk_CursoHasValue, applied to the Ordem column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property OrdemHasValue() As Boolean
      Get
        Return GetColumnValue(Of Integer?)(Columns.Ordem).HasValue
      End Get
      Set
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
        If Value = False Then
          SetColumnValue(Columns.Ordem, Nothing)
        ElseIf Value And Not val.HasValue Then
          SetColumnValue(Columns.Ordem, 0)
        End If
      End Set
    End Property
    
    
    <XmlAttribute("Fk_Modulo")> _
    Public Property Fk_Modulo() As Integer
      Get
        ' Same null-to-0 rule as Fk_Curso. Fk_ModuloHasValue distinguishes the two.
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Modulo)
        If Not val.HasValue Then
          Return 0
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Fk_Modulo, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Same rules as Fk_CursoHasValue, applied to the FK_Modulo column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ModuloHasValue() As Boolean
      Get
        Return GetColumnValue(Of Integer?)(Columns.Fk_Modulo).HasValue
      End Get
      Set
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Modulo)
        If Value = False Then
          SetColumnValue(Columns.Fk_Modulo, Nothing)
        ElseIf Value And Not val.HasValue Then
          SetColumnValue(Columns.Fk_Modulo, 0)
        End If
      End Set
    End Property
    
    
    <XmlAttribute("Categoria")> _
    Public Property Categoria() As String
      Get
        ' Text columns pass null straight through, so no HasValue companion is needed.
        Return GetColumnValue(Of String)(Columns.Categoria)
      End Get
      Set
        SetColumnValue(Columns.Categoria, value)
      End Set
    End Property
    
    
    <XmlAttribute("SubCategoria")> _
    Public Property SubCategoria() As String
      Get
        Return GetColumnValue(Of String)(Columns.SubCategoria)
      End Get
      Set
        SetColumnValue(Columns.SubCategoria, value)
      End Set
    End Property
    
    
    <XmlAttribute("Fk_GrupoOpcaoModular")> _
    Public Property Fk_GrupoOpcaoModular() As Integer
      Get
        ' Same null-to-0 rule as Fk_Curso. Fk_GrupoOpcaoModularHasValue distinguishes the two.
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoModular)
        If Not val.HasValue Then
          Return 0
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Fk_GrupoOpcaoModular, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Same rules as Fk_CursoHasValue, applied to the FK_GrupoOpcaoModular column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_GrupoOpcaoModularHasValue() As Boolean
      Get
        Return GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoModular).HasValue
      End Get
      Set
        Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoModular)
        If Value = False Then
          SetColumnValue(Columns.Fk_GrupoOpcaoModular, Nothing)
        ElseIf Value And Not val.HasValue Then
          SetColumnValue(Columns.Fk_GrupoOpcaoModular, 0)
        End If
      End Set
    End Property
    
    
    <XmlAttribute("CargaHorariaTotal")> _
    Public Property CargaHorariaTotal() As Integer
      Get
        ' Read without a nullable wrapper, which matches the column being declared non-nullable.
        Return GetColumnValue(Of Integer)(Columns.CargaHorariaTotal)
      End Get
      Set
        SetColumnValue(Columns.CargaHorariaTotal, value)
      End Set
    End Property
    
    
    <XmlAttribute("MostraModuloNaPauta")> _
    Public Property MostraModuloNaPauta() As Boolean
      Get
        ' A null column reads as False, so False cannot show whether the column is null. Use
        ' MostraModuloNaPautaHasValue for that.
        Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MostraModuloNaPauta)
        If Not val.HasValue Then
          Return False
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.MostraModuloNaPauta, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Setting True on a null column writes False, which matches what the getter already returns
    ''' for null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MostraModuloNaPautaHasValue() As Boolean
      Get
        Return GetColumnValue(Of Boolean?)(Columns.MostraModuloNaPauta).HasValue
      End Get
      Set
        Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MostraModuloNaPauta)
        If Value = False Then
          SetColumnValue(Columns.MostraModuloNaPauta, Nothing)
        ElseIf Value And Not val.HasValue Then
          SetColumnValue(Columns.MostraModuloNaPauta, False)
        End If
      End Set
    End Property
    
    
    <XmlAttribute("Versao")> _
    Public Property Versao() As String
      Get
        Return GetColumnValue(Of String)(Columns.Versao)
      End Get
      Set
        SetColumnValue(Columns.Versao, value)
      End Set
    End Property
    
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
      Get
        ' A null column returns this fixed DateTime rather than DateTime.MinValue. Code comparing
        ' dates must treat it as the "no value" case.
        Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
        If Not val.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.CreatedOn, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
      Get
        Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
      End Get
      Set
        Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
        If Value = False Then
          SetColumnValue(Columns.CreatedOn, Nothing)
        ElseIf Value And Not val.HasValue Then
          ' Writes the same placeholder the getter returns for null, so the visible value does not
          ' change when HasValue is switched on.
          SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
      Get
        Return GetColumnValue(Of String)(Columns.CreatedBy)
      End Get
      Set
        SetColumnValue(Columns.CreatedBy, value)
      End Set
    End Property
    
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
      Get
        ' Same null-to-placeholder rule as CreatedOn. ModifiedOnHasValue tells a real value from a
        ' null.
        Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
        If Not val.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return val.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.ModifiedOn, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
      Get
        Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
      End Get
      Set
        Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
        If Value = False Then
          SetColumnValue(Columns.ModifiedOn, Nothing)
        ElseIf Value And Not val.HasValue Then
          ' Same placeholder as the getter, mirroring CreatedOnHasValue.
          SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
      Get
        Return GetColumnValue(Of String)(Columns.ModifiedBy)
      End Get
      Set
        SetColumnValue(Columns.ModifiedBy, value)
      End Set
    End Property
    
#End Region
    
    
#Region "ForeignKey Properties"
    
#End Region
    
    
#Region "Utility methods"
#Region "InsertUpdate"
    
#Region "Insert - Raise"
''' <summary>
''' Each argument goes through its property setter, so a nullable column is always stored with a
''' value. For example, varFk_Curso = 0 saves 0, not null.
''' </summary>
Public Shared Sub Insert(varFk_Curso As Integer,varOrdem As Integer,varFk_Modulo As Integer,varCategoria As String,varSubCategoria As String,varFk_GrupoOpcaoModular As Integer,varCargaHorariaTotal As Integer,varMostraModuloNaPauta As Boolean,varVersao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	Dim item As New MatrizModular()
		item.Fk_Curso = varFk_Curso
		item.Ordem = varOrdem
		item.Fk_Modulo = varFk_Modulo
		item.Categoria = varCategoria
		item.SubCategoria = varSubCategoria
		item.Fk_GrupoOpcaoModular = varFk_GrupoOpcaoModular
		item.CargaHorariaTotal = varCargaHorariaTotal
		item.MostraModuloNaPauta = varMostraModuloNaPauta
		item.Versao = varVersao
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
	' Under a web request, the save is stamped with the request user's name. Otherwise, the
	' current thread principal's name is used.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub
#End Region

#Region "Update - Raise"
''' <summary>
''' Builds a new unloaded instance instead of loading the row. Every column, including the Created
''' fields, is therefore written from the arguments, and the row is located by varPk_MatrizModular.
''' </summary>
Public Shared Sub Update(varPk_MatrizModular As Integer,varFk_Curso As Integer,varOrdem As Integer,varFk_Modulo As Integer,varCategoria As String,varSubCategoria As String,varFk_GrupoOpcaoModular As Integer,varCargaHorariaTotal As Integer,varMostraModuloNaPauta As Boolean,varVersao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	Dim item As New MatrizModular()
		item.Pk_MatrizModular = varPk_MatrizModular
		item.Fk_Curso = varFk_Curso
		item.Ordem = varOrdem
		item.Fk_Modulo = varFk_Modulo
		item.Categoria = varCategoria
		item.SubCategoria = varSubCategoria
		item.Fk_GrupoOpcaoModular = varFk_GrupoOpcaoModular
		item.CargaHorariaTotal = varCargaHorariaTotal
		item.MostraModuloNaPauta = varMostraModuloNaPauta
		item.Versao = varVersao
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
	' The constructor marked the instance new. Clearing that here makes Save issue an update of
	' the row with this key instead of an insert.
	item.IsNew = False
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub
#End Region

#End Region
    
#End Region
    
#Region "Typed Columns"
    
    ''' <summary>
    ''' The index here must match this column's position in GetTableSchema. The same holds for every
    ''' accessor below, through index 13 for ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatrizModularColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property
    
    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property
    
    Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property
    
    Public Shared ReadOnly Property SubCategoriaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_GrupoOpcaoModularColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property
    
    Public Shared ReadOnly Property CargaHorariaTotalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property
    
    Public Shared ReadOnly Property MostraModuloNaPautaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property
    
    Public Shared ReadOnly Property VersaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(9)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(10)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(11)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(12)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(13)
      End Get
    End Property
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' These strings are the keys that the properties pass to GetColumnValue and SetColumnValue.
    ''' Each must equal a ColumnName registered in GetTableSchema exactly; for example, the Fk_Curso
    ''' field holds "FK_Curso".
    ''' </summary>
    Public Structure Columns
		
        Dim x As Integer
		Public Shared Pk_MatrizModular As String = "PK_MatrizModular"
		Public Shared Fk_Curso As String = "FK_Curso"
		Public Shared Ordem As String = "Ordem"
		Public Shared Fk_Modulo As String = "FK_Modulo"
		Public Shared Categoria As String = "Categoria"
		Public Shared SubCategoria As String = "SubCategoria"
		Public Shared Fk_GrupoOpcaoModular As String = "FK_GrupoOpcaoModular"
		Public Shared CargaHorariaTotal As String = "CargaHorariaTotal"
		Public Shared MostraModuloNaPauta As String = "MostraModuloNaPauta"
		Public Shared Versao As String = "Versao"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    
#End Region
    
End Class
End Namespace
