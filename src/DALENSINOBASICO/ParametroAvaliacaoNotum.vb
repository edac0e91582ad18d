' Maps one row of the M_ParametroAvaliacaoNota table onto a SubSonic ActiveRecord object. A
' fifteen-column table schema is built once, stored in BaseSchema and registered with the
' provider, and every instance and shared helper shares it. Constructors build the schema before
' they load or default any values, and the positional column accessors depend on the order in
' which the schema adds its columns. Typed properties read and write columns by the names held in
' the Columns structure, turning database nulls into 0, False or 1 January 1900, and companion
' HasValue properties test or clear nulls. The shared Insert and Update helpers fill a fresh
' object from parameters and save it under the name of the current web or thread user.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Record class for M_ParametroAvaliacaoNota
''' </summary>
<Serializable()> _
Public Class ParametroAvaliacaoNotum
    Inherits ActiveRecord(Of ParametroAvaliacaoNotum)
#Region " Constructors "
    ''' <summary>
    ''' Creates an unsaved record. The schema comes first because defaults and column access need
    ''' it, then the base-class defaults, then the new-record flag so that a later Save inserts.
    ''' </summary>
    Public Sub New()
    SetSQLProps()
    InitSetDefaults()
    MarkNew()
    End Sub
    ''' <summary>
    ''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, so the columns
    ''' start unset. With True, the base class's ForceDefaults is called instead of the plain
    ''' SetDefaults used by the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
         If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are applied before the load, so the
    ''' loaded columns replace them. Unlike the two constructors above, this one does not call
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
	 SetSQLProps()
	 InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads a row by an arbitrary column, where columnName is a database name such as those in
    ''' Columns. It follows the same order of steps as the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    ''' <summary>
    ''' Every constructor and the Schema property call this. Repeated calls cost only the
    ''' IsSchemaInitialized check in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema
    End Sub
#End Region
#Region " Schema Access "
    ''' <summary>
    ''' Builds the schema the first time it is read. Shared callers such as CreateQuery and the
    ''' column accessors therefore work even before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    Private Shared Sub GetTableSchema()
        ' The guard keeps the build to a single pass. After that, BaseSchema and the provider
        ' registration are reused.
        If IsSchemaInitialized = False Then
            ' The same provider name is used when the finished schema is registered below, so the
            ' table and its registration refer to one provider.
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("M_ParametroAvaliacaoNota", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkParametroAvaliacaoNota As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Column order matters here. Pk_ParametroAvaliacaoNotaColumn through DeletedByColumn
            ' fetch columns by positions 0 to 14, so inserting or reordering a column here shifts
            ' every accessor after it.
            colvarPkParametroAvaliacaoNota.ColumnName = "PK_ParametroAvaliacaoNota"
            colvarPkParametroAvaliacaoNota.DataType = DbType.Int32
            ' MaxLength only has meaning for text columns, and every numeric, boolean and date
            ' column in this schema uses 0.
            colvarPkParametroAvaliacaoNota.MaxLength = 0
            ' AutoIncrement marks the key as assigned by the database, which is why Insert below
            ' never sets it.
            colvarPkParametroAvaliacaoNota.AutoIncrement = True
            colvarPkParametroAvaliacaoNota.IsNullable = False
            colvarPkParametroAvaliacaoNota.IsPrimaryKey = True
            colvarPkParametroAvaliacaoNota.IsForeignKey = False
            colvarPkParametroAvaliacaoNota.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarPkParametroAvaliacaoNota)
            
            Dim colvarFkParametroAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Despite the FK_ prefix, this column, FK_Matricula and FK_Nota are all declared with
            ' IsForeignKey False and IsNullable True, so the schema treats them as optional plain
            ' integers.
            colvarFkParametroAvaliacao.ColumnName = "FK_ParametroAvaliacao"
            colvarFkParametroAvaliacao.DataType = DbType.Int32
            colvarFkParametroAvaliacao.MaxLength = 0
            colvarFkParametroAvaliacao.AutoIncrement = False
            colvarFkParametroAvaliacao.IsNullable = True
            colvarFkParametroAvaliacao.IsPrimaryKey = False
            colvarFkParametroAvaliacao.IsForeignKey = False
            colvarFkParametroAvaliacao.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarFkParametroAvaliacao)
            
            Dim colvarParametro As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarParametro.ColumnName = "Parametro"
            colvarParametro.DataType = DbType.AnsiString
            ' Parametro is the widest text column at 8000 ANSI characters. The other text columns
            ' allow 50, 255 or 250.
            colvarParametro.MaxLength = 8000
            colvarParametro.AutoIncrement = False
            colvarParametro.IsNullable = True
            colvarParametro.IsPrimaryKey = False
            colvarParametro.IsForeignKey = False
            colvarParametro.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarParametro)
            
            Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkMatricula.ColumnName = "FK_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = False
            colvarFkMatricula.IsNullable = True
            colvarFkMatricula.IsPrimaryKey = False
            colvarFkMatricula.IsForeignKey = False
            colvarFkMatricula.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarFkMatricula)
            
            Dim colvarMomentoAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMomentoAvaliacao.ColumnName = "MomentoAvaliacao"
            colvarMomentoAvaliacao.DataType = DbType.AnsiString
            colvarMomentoAvaliacao.MaxLength = 50
            colvarMomentoAvaliacao.AutoIncrement = False
            colvarMomentoAvaliacao.IsNullable = True
            colvarMomentoAvaliacao.IsPrimaryKey = False
            colvarMomentoAvaliacao.IsForeignKey = False
            colvarMomentoAvaliacao.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarMomentoAvaliacao)
            
            Dim colvarFkNota As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkNota.ColumnName = "FK_Nota"
            colvarFkNota.DataType = DbType.Int32
            colvarFkNota.MaxLength = 0
            colvarFkNota.AutoIncrement = False
            colvarFkNota.IsNullable = True
            colvarFkNota.IsPrimaryKey = False
            colvarFkNota.IsForeignKey = False
            colvarFkNota.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarFkNota)
            
            Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota.ColumnName = "Nota"
            colvarNota.DataType = DbType.AnsiString
            colvarNota.MaxLength = 50
            colvarNota.AutoIncrement = False
            colvarNota.IsNullable = True
            colvarNota.IsPrimaryKey = False
            colvarNota.IsForeignKey = False
            colvarNota.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarNota)
            
            Dim colvarNotaDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaDescricao.ColumnName = "NotaDescricao"
            colvarNotaDescricao.DataType = DbType.AnsiString
            colvarNotaDescricao.MaxLength = 255
            colvarNotaDescricao.AutoIncrement = False
            colvarNotaDescricao.IsNullable = True
            colvarNotaDescricao.IsPrimaryKey = False
            colvarNotaDescricao.IsForeignKey = False
            colvarNotaDescricao.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarNotaDescricao)
            
            Dim colvarNotaPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaPositiva.ColumnName = "NotaPositiva"
            ' NotaPositiva is the only boolean column. Like every column except the key, it may be
            ' null.
            colvarNotaPositiva.DataType = DbType.Boolean
            colvarNotaPositiva.MaxLength = 0
            colvarNotaPositiva.AutoIncrement = False
            colvarNotaPositiva.IsNullable = True
            colvarNotaPositiva.IsPrimaryKey = False
            colvarNotaPositiva.IsForeignKey = False
            colvarNotaPositiva.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarNotaPositiva)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Six audit columns follow: created, modified and deleted, each with a date and a
            ' 250-character user name. This schema treats them as ordinary nullable columns.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarDeletedBy)
            
            
            ' BaseSchema is assigned only after every column has been added, so the table is
            ' published only once it is fully built.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ParametroAvaliacaoNota",tblSchema)
        End If
    End Sub
#End Region
#Region " Query Accessor"
	''' <summary>
	''' Starts a query against this table. Reading Schema builds the schema first if nothing else
	''' has done so yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
#Region " Table Properties "
     ''' <summary>
     ''' Reads and writes the key column directly, with no null handling, because the schema marks
     ''' it non-nullable and auto-incremented. For the same reason it has no HasValue companion.
     ''' </summary>
     <XmlAttribute("Pk_ParametroAvaliacaoNota")> _
    Public Property Pk_ParametroAvaliacaoNota() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ParametroAvaliacaoNota)
        End Get
        Set
            SetColumnValue(Columns.Pk_ParametroAvaliacaoNota, Value)
        End Set
    End Property
     <XmlAttribute("Fk_ParametroAvaliacao")> _
    Public Property Fk_ParametroAvaliacao() As Integer
        Get
            ' Null is reported as 0, so through this property a caller cannot tell a null
            ' FK_ParametroAvaliacao from a stored 0. Fk_ParametroAvaliacaoHasValue makes that
            ' distinction.
            Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ParametroAvaliacao)
            If Not colvalue.HasValue Then
                Return 0
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            ' Assigning any Integer, including 0, stores a value. Only the HasValue setter can
            ' write null back.
            SetColumnValue(Columns.Fk_ParametroAvaliacao, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_ParametroAvaliacaoHasValue() As Boolean
        Get
            ' Returns True exactly when the column holds a value, whatever the main property
            ' returns.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ParametroAvaliacao).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' Setting False stores null. Setting True stores 0 only when the column is null and
            ' otherwise keeps the existing number; for example, a stored 7 stays 7, while a null
            ' column becomes 0.
            Dim colvalue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ParametroAvaliacao)
            If(Not Value) then SetColumnValue(Columns.Fk_ParametroAvaliacao, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.Fk_ParametroAvaliacao, 0)
        End Set
    End Property
    
     ''' <summary>
     ''' Text columns pass values through unchanged, so Nothing stays Nothing, and this class does
     ''' no length check against MaxLength.
     ''' </summary>
     <XmlAttribute("Parametro")> _
    Public Property Parametro() As String
        Get
            Return GetColumnValue(Of String)(Columns.Parametro)
        End Get
        Set
            SetColumnValue(Columns.Parametro, Value)
        End Set
    End Property
     <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            ' Follows the same null-to-0 rule as Fk_ParametroAvaliacao. Check Fk_MatriculaHasValue
            ' to tell null from 0.
            Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            If Not colvalue.HasValue Then
                Return 0
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Matricula, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' False writes null, while True fills a null column with 0 and leaves an existing
            ' number alone.
            Dim colvalue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            If(Not Value) then SetColumnValue(Columns.Fk_Matricula, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.Fk_Matricula, 0)
        End Set
    End Property
    
     <XmlAttribute("MomentoAvaliacao")> _
    Public Property MomentoAvaliacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.MomentoAvaliacao)
        End Get
        Set
            SetColumnValue(Columns.MomentoAvaliacao, Value)
        End Set
    End Property
     <XmlAttribute("Fk_Nota")> _
    Public Property Fk_Nota() As Integer
        Get
            ' Null reads as 0 here too, and Fk_NotaHasValue tells the two apart.
            Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nota)
            If Not colvalue.HasValue Then
                Return 0
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Nota, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_NotaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nota).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' Example: with FK_Nota null, setting True stores 0. After Fk_Nota = 3, setting True
            ' again keeps 3, and setting False clears the column to null.
            Dim colvalue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nota)
            If(Not Value) then SetColumnValue(Columns.Fk_Nota, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.Fk_Nota, 0)
        End Set
    End Property
    
     <XmlAttribute("Nota")> _
    Public Property Nota() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota)
        End Get
        Set
            SetColumnValue(Columns.Nota, Value)
        End Set
    End Property
     <XmlAttribute("NotaDescricao")> _
    Public Property NotaDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaDescricao)
        End Get
        Set
            SetColumnValue(Columns.NotaDescricao, Value)
        End Set
    End Property
     <XmlAttribute("NotaPositiva")> _
    Public Property NotaPositiva() As Boolean
        Get
            ' Null reads as False, the same as a stored False. NotaPositivaHasValue separates the
            ' two cases.
            Dim colvalue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.NotaPositiva, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NotaPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' True on a null column stores False, so NotaPositiva still reads False afterwards
            ' while NotaPositivaHasValue becomes True. A stored True is kept.
            Dim colvalue = GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva)
            If(Not Value) then SetColumnValue(Columns.NotaPositiva, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.NotaPositiva, False)
        End Set
    End Property
    
     <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' Null reads as 1 January 1900, which serves as the "no value" placeholder for
            ' CreatedOn, ModifiedOn and DeletedOn. A row that really stores that date reads the
            ' same, and only CreatedOnHasValue tells them apart.
            Dim colvalue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not colvalue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' True on a null column stores the 1900 placeholder as a real value, after which
            ' CreatedOnHasValue reports True.
            Dim colvalue = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If(Not Value) then SetColumnValue(Columns.CreatedOn, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
        End Set
    End Property
    
     <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property
     <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' A null ModifiedOn uses the same 1900 placeholder.
            Dim colvalue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not colvalue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' False clears ModifiedOn to null, and True writes the 1900 date only when the column
            ' is null.
            Dim colvalue = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If(Not Value) then SetColumnValue(Columns.ModifiedOn, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
        End Set
    End Property
    
     <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property
     <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            ' A null DeletedOn also reads as 1 January 1900, so code that checks whether a row has
            ' a deletion date should use DeletedOnHasValue rather than compare this date.
            Dim colvalue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not colvalue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return colvalue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.DeletedOn, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set
            ' False clears the deletion date to null, while True sets the placeholder only on a
            ' null column and keeps any existing date.
            Dim colvalue = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If(Not Value) then SetColumnValue(Columns.DeletedOn, nothing)
            If(Value And Not colvalue.HasValue) Then SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
        End Set
    End Property
    
     <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set
            SetColumnValue(Columns.DeletedBy, Value)
        End Set
    End Property
    
#End Region

#Region " Inserts dynamically "
    ''' <summary>
    ''' Inserts one row from fourteen values and leaves the key to the database's auto-increment.
    ''' </summary>
    Public Shared Sub Insert( _
        varFk_ParametroAvaliacao As Integer, _
        varParametro As String, _
        varFk_Matricula As Integer, _
        varMomentoAvaliacao As String, _
        varFk_Nota As Integer, _
        varNota As String, _
        varNotaDescricao As String, _
        varNotaPositiva As Boolean, _
        varCreatedOn As Date, _
        varCreatedBy As String, _
        varModifiedOn As Date, _
        varModifiedBy As String, _
        varDeletedOn As Date, _
        varDeletedBy As String)
            ' The parameterless constructor marks the object as new, which makes the Save below an
            ' insert.
            Dim item As New ParametroAvaliacaoNotum()
            
            ' The typed setters take non-nullable values, so Insert cannot leave a nullable column
            ' null; for example, passing 0 for varFk_Nota stores 0, not null.
            item.Fk_ParametroAvaliacao = varFk_ParametroAvaliacao
            
            item.Parametro = varParametro
            
            item.Fk_Matricula = varFk_Matricula
            
            item.MomentoAvaliacao = varMomentoAvaliacao
            
            item.Fk_Nota = varFk_Nota
            
            item.Nota = varNota
            
            item.NotaDescricao = varNotaDescricao
            
            item.NotaPositiva = varNotaPositiva
            
            ' Dates are stored exactly as given. Passing Nothing for a Date parameter yields
            ' Date's default of 1 January 0001, which is neither null nor the 1900 placeholder.
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
        
        ' HttpContext.Current is Nothing outside a web request. Inside a web application the
        ' request user's name is passed to Save; elsewhere the current thread principal's name is
        ' used.
        If System.Web.HttpContext.Current  isNot nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If           
    End Sub
    
#End Region

#Region " Updates dynamically "
    ''' <summary>
    ''' Overwrites the row with the given key using fifteen values. No row is read first, so every
    ''' column, including the audit columns, is set from the parameters, and callers must pass the
    ''' current values of any columns they want to keep.
    ''' </summary>
    Public Shared Sub Update( _
        varPk_ParametroAvaliacaoNota As Integer, _
        varFk_ParametroAvaliacao As Integer, _
        varParametro As String, _
        varFk_Matricula As Integer, _
        varMomentoAvaliacao As String, _
        varFk_Nota As Integer, _
        varNota As String, _
        varNotaDescricao As String, _
        varNotaPositiva As Boolean, _
        varCreatedOn As Date, _
        varCreatedBy As String, _
        varModifiedOn As Date, _
        varModifiedBy As String, _
        varDeletedOn As Date, _
        varDeletedBy As String)
            ' The new object starts with the parameterless constructor's defaults and new-record
            ' flag, and IsNew is cleared further down.
            Dim item As New ParametroAvaliacaoNotum()
            
            ' This key value selects the row that Save updates.
            item.Pk_ParametroAvaliacaoNota = varPk_ParametroAvaliacaoNota
            
            item.Fk_ParametroAvaliacao = varFk_ParametroAvaliacao
            
            item.Parametro = varParametro
            
            item.Fk_Matricula = varFk_Matricula
            
            item.MomentoAvaliacao = varMomentoAvaliacao
            
            item.Fk_Nota = varFk_Nota
            
            item.Nota = varNota
            
            item.NotaDescricao = varNotaDescricao
            
            item.NotaPositiva = varNotaPositiva
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
        ' Clearing IsNew makes Save treat the object as an existing row, so it updates that row
        ' instead of inserting a second row with a fresh key.
        item.IsNew = false
        ' Chooses the user name the same way Insert does.
        If System.Web.HttpContext.Current  isNot nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region " Schema and Query Accessor  "
    ''' <summary>
    ''' Each of these accessors indexes Schema.Columns by position, matching the order in which
    ''' GetTableSchema adds columns: index 0 is the key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ParametroAvaliacaoNotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_ParametroAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property ParametroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property MomentoAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_NotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is NotaPositiva, the ninth column added.
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 14 is DeletedBy, the last of the fifteen columns.
            Return Schema.Columns(14)
        End Get
    End Property
	
    ''' <summary>
    ''' Holds the database column names that every property accessor passes to GetColumnValue and
    ''' SetColumnValue. Each spelling must match the name given in GetTableSchema, including the
    ''' uppercase PK_ and FK_ prefixes that differ from the property names.
    ''' </summary>
    Public Structure Columns 
    
         ''' <summary>
         ''' A Visual Basic Structure must declare at least one instance member, and this field
         ''' provides it; the column names themselves are Shared.
         ''' </summary>
         Dim x As Integer
        Public Shared Pk_ParametroAvaliacaoNota As String = "PK_ParametroAvaliacaoNota"
        Public Shared Fk_ParametroAvaliacao As String = "FK_ParametroAvaliacao"
        Public Shared Parametro As String = "Parametro"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared MomentoAvaliacao As String = "MomentoAvaliacao"
        Public Shared Fk_Nota As String = "FK_Nota"
        Public Shared Nota As String = "Nota"
        Public Shared NotaDescricao As String = "NotaDescricao"
        Public Shared NotaPositiva As String = "NotaPositiva"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
    
#End Region
End Class
End Namespace
