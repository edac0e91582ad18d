' Maps the M_ExameSecundario table (schema dbo, provider SubSonicProviderEnsinoBasico) onto a
' SubSonic ActiveRecord whose instances read and write columns by name through GetColumnValue and
' SetColumnValue. A shared table schema is built once, stored in BaseSchema and registered with
' the provider. Every constructor and the Schema property build it before anything touches a
' column. Nullable numeric, boolean and date columns are exposed as plain values that fall back to
' 0, False or 1900-01-01 when null, and paired HasValue properties read or change the null state.
' Shared Insert and Update build a record from arguments and save it under the current user name,
' while the column accessors fetch schema columns by position.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic.Sugars
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' ActiveRecord class which wraps the M_ExameSecundario table.
''' </summary>
<Serializable()>
Public Class ExameSecundario
    Inherits ActiveRecord(Of ExameSecundario)

    ''' <summary>
    ''' Builds an unsaved record with the defaults applied by SetDefaults. MarkNew comes last, so a
    ''' later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Chooses where defaults come from: True applies the database defaults through ForceDefaults.
    ''' False applies no defaults at all, because SetDefaults is skipped on this path. Either way
    ''' the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Keeps the SetDefaults call in one place for the three constructors that apply the class
    ''' defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first and then loads the row whose primary key equals keyID, so the loaded
    ''' column values replace the defaults. Unlike the other constructors it does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. columnName should be one of the strings in the Columns
    ''' structure, for example Columns.CodExame, so that it matches a ColumnName in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Protected shared entry point that every constructor and the Schema property use to make sure
    ''' the table schema exists before any column is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Shared access to the table schema that can be used before any instance exists. CreateQuery
    ''' and the column accessors depend on it.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first use when BaseSchema is still empty, so callers never
            ' receive Nothing from this property.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Describes all eighteen columns in a fixed order and then publishes the schema to BaseSchema
    ''' and to the provider. The order of the Add calls sets the indexes used by the column accessor
    ''' properties further down.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Skips the rebuild when the base class reports the schema as initialized, so the call
        ' each constructor makes costs little after the first one.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_ExameSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkExameSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The primary key is the only column declared as auto increment and not nullable. The
            ' database assigns it on insert, and Update has to supply it explicitly.
            colvarPkExameSecundario.ColumnName = "PK_ExameSecundario"
            colvarPkExameSecundario.DataType = DbType.Int32
            colvarPkExameSecundario.MaxLength = 0
            colvarPkExameSecundario.AutoIncrement = True
            colvarPkExameSecundario.IsNullable = False
            colvarPkExameSecundario.IsPrimaryKey = True
            colvarPkExameSecundario.IsForeignKey = False
            colvarPkExameSecundario.IsReadOnly = False
            schema.Columns.Add(colvarPkExameSecundario)
            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivo)
            Dim colvarCodExame As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodExame.ColumnName = "CodExame"
            ' AnsiString columns map to non-Unicode text, and MaxLength 250 is the declared width
            ' that SubSonic uses for this column.
            colvarCodExame.DataType = DbType.AnsiString
            colvarCodExame.MaxLength = 250
            colvarCodExame.AutoIncrement = False
            colvarCodExame.IsNullable = True
            colvarCodExame.IsPrimaryKey = False
            colvarCodExame.IsForeignKey = False
            colvarCodExame.IsReadOnly = False
            schema.Columns.Add(colvarCodExame)
            Dim colvarCodDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodDisciplina.ColumnName = "CodDisciplina"
            colvarCodDisciplina.DataType = DbType.AnsiString
            colvarCodDisciplina.MaxLength = 250
            colvarCodDisciplina.AutoIncrement = False
            colvarCodDisciplina.IsNullable = True
            colvarCodDisciplina.IsPrimaryKey = False
            colvarCodDisciplina.IsForeignKey = False
            colvarCodDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarCodDisciplina)
            Dim colvarAlunoCandidato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The variable name differs from the column it describes, but the stored name is
            ' FK_Aluno. It is declared with IsForeignKey False, so the schema records no relation
            ' for this column.
            colvarAlunoCandidato.ColumnName = "FK_Aluno"
            colvarAlunoCandidato.DataType = DbType.Int32
            colvarAlunoCandidato.MaxLength = 0
            colvarAlunoCandidato.AutoIncrement = False
            colvarAlunoCandidato.IsNullable = True
            colvarAlunoCandidato.IsPrimaryKey = False
            colvarAlunoCandidato.IsForeignKey = False
            colvarAlunoCandidato.IsReadOnly = False
            schema.Columns.Add(colvarAlunoCandidato)
            Dim colvarInterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarInterno.ColumnName = "Interno"
            ' Boolean column declared nullable, so it has three states: True, False and null. The
            ' Interno property shows null as False, and InternoHasValue tells the two apart.
            colvarInterno.DataType = DbType.Boolean
            colvarInterno.MaxLength = 0
            colvarInterno.AutoIncrement = False
            colvarInterno.IsNullable = True
            colvarInterno.IsPrimaryKey = False
            colvarInterno.IsForeignKey = False
            colvarInterno.IsReadOnly = False
            schema.Columns.Add(colvarInterno)
            Dim colvarFase As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFase.ColumnName = "Fase"
            colvarFase.DataType = DbType.Int32
            colvarFase.MaxLength = 0
            colvarFase.AutoIncrement = False
            colvarFase.IsNullable = True
            colvarFase.IsPrimaryKey = False
            colvarFase.IsForeignKey = False
            colvarFase.IsReadOnly = False
            schema.Columns.Add(colvarFase)
            Dim colvarExamePontos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarExamePontos.ColumnName = "ExamePontos"
            colvarExamePontos.DataType = DbType.Int32
            colvarExamePontos.MaxLength = 0
            colvarExamePontos.AutoIncrement = False
            colvarExamePontos.IsNullable = True
            colvarExamePontos.IsPrimaryKey = False
            colvarExamePontos.IsForeignKey = False
            colvarExamePontos.IsReadOnly = False
            schema.Columns.Add(colvarExamePontos)
            Dim colvarReapreciação As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The column name contains accented characters. It has to match the
            ' Columns.Reapreciação string exactly, because properties look columns up by this
            ' text.
            colvarReapreciação.ColumnName = "Reapreciação"
            colvarReapreciação.DataType = DbType.AnsiString
            colvarReapreciação.MaxLength = 250
            colvarReapreciação.AutoIncrement = False
            colvarReapreciação.IsNullable = True
            colvarReapreciação.IsPrimaryKey = False
            colvarReapreciação.IsForeignKey = False
            colvarReapreciação.IsReadOnly = False
            schema.Columns.Add(colvarReapreciação)
            Dim colvarOutras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarOutras.ColumnName = "Outras"
            colvarOutras.DataType = DbType.AnsiString
            colvarOutras.MaxLength = 250
            colvarOutras.AutoIncrement = False
            colvarOutras.IsNullable = True
            colvarOutras.IsPrimaryKey = False
            colvarOutras.IsForeignKey = False
            colvarOutras.IsReadOnly = False
            schema.Columns.Add(colvarOutras)
            Dim colvarExameValores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarExameValores.ColumnName = "ExameValores"
            colvarExameValores.DataType = DbType.AnsiString
            colvarExameValores.MaxLength = 250
            colvarExameValores.AutoIncrement = False
            colvarExameValores.IsNullable = True
            colvarExameValores.IsPrimaryKey = False
            colvarExameValores.IsForeignKey = False
            colvarExameValores.IsReadOnly = False
            schema.Columns.Add(colvarExameValores)
            Dim colvarLinhaENES As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLinhaENES.ColumnName = "LinhaENES"
            colvarLinhaENES.DataType = DbType.AnsiString
            ' LinhaENES is declared with a MaxLength of 8000, much wider than the other text
            ' columns at 250 or 50.
            colvarLinhaENES.MaxLength = 8000
            colvarLinhaENES.AutoIncrement = False
            colvarLinhaENES.IsNullable = True
            colvarLinhaENES.IsPrimaryKey = False
            colvarLinhaENES.IsForeignKey = False
            colvarLinhaENES.IsReadOnly = False
            schema.Columns.Add(colvarLinhaENES)
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The four audit columns, CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, are
            ' ordinary nullable columns. Nothing here fills them automatically, and Insert and
            ' Update set them from their arguments.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)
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
            Dim colvarFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFinal.ColumnName = "Final"
            colvarFinal.DataType = DbType.AnsiString
            colvarFinal.MaxLength = 250
            colvarFinal.AutoIncrement = False
            colvarFinal.IsNullable = True
            colvarFinal.IsPrimaryKey = False
            colvarFinal.IsForeignKey = False
            colvarFinal.IsReadOnly = False
            schema.Columns.Add(colvarFinal)
            Dim colvarIngresso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIngresso.ColumnName = "Ingresso"
            ' Ingresso is the last column added, so it sits at index 17 and IngressoColumn reads
            ' it from there.
            colvarIngresso.DataType = DbType.Boolean
            colvarIngresso.MaxLength = 0
            colvarIngresso.AutoIncrement = False
            colvarIngresso.IsNullable = True
            colvarIngresso.IsPrimaryKey = False
            colvarIngresso.IsForeignKey = False
            colvarIngresso.IsReadOnly = False
            schema.Columns.Add(colvarIngresso)
            ' The schema is stored in BaseSchema before it is registered with the provider. From
            ' this point the Schema property returns it without rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ExameSecundario", schema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic query bound to this table's schema. It goes through the Schema property,
    ''' so it works even if no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"

    ''' <summary>
    ''' Reads the key as a plain Integer with no null handling, which fits the column being declared
    ''' not nullable.
    ''' </summary>
    <XmlAttribute("Pk_ExameSecundario")>
    Public Property Pk_ExameSecundario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ExameSecundario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ExameSecundario, value)
        End Set
    End Property

    <XmlAttribute("AnoLectivo")>
    Public Property AnoLectivo() As Integer
        Get
            ' Reads the column as Integer? so that a database null can be detected. A null comes
            ' back as 0, which cannot be told apart from a stored 0 unless AnoLectivoHasValue is
            ' checked.
            Dim resultExtended As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)

            If Not resultExtended.HasValue Then
                Return 0
            Else
                ' The Integer? is returned directly as an Integer. That implicit narrowing
                ' compiles because Option Strict is Off, and the branch runs only when a value is
                ' present.
                Return resultExtended
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter always writes a non-null value. Clearing the column back to null is
            ' possible only by setting AnoLectivoHasValue to False.
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property AnoLectivoHasValue() As Boolean
        Get
            ' True exactly when the stored column value is not null, read as Integer? so that the
            ' 0 fallback of AnoLectivo does not hide a null.
            If GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to null. Setting True writes 0 only when the column
            ' is currently null. Example: stored 3, set True, it stays 3. Set False, it becomes
            ' null. Set True again, it becomes 0.
            Dim checkVal As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CodExame")>
    Public Property CodExame() As String
        Get
            ' Text columns are returned as stored with no fallback, so a null column comes back as
            ' Nothing rather than an empty string.
            Return GetColumnValue(Of String)(Columns.CodExame)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodExame, value)
        End Set
    End Property

    <XmlAttribute("CodDisciplina")>
    Public Property CodDisciplina() As String
        Get
            ' Same pass-through as CodExame: no trimming, no null substitution, and the
            ' 250-character limit is not checked here.
            Return GetColumnValue(Of String)(Columns.CodDisciplina)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodDisciplina, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")>
    Public Property Fk_Aluno() As Integer
        Get
            ' Same null-to-0 pattern as AnoLectivo. A record with no FK_Aluno value reads as 0
            ' here, and Fk_AlunoHasValue distinguishes the two cases.
            Dim resultExtended As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)

            If Not resultExtended.HasValue Then
                Return 0
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Aluno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null in FK_Aluno. True stores 0 only if the column was null and leaves
            ' any existing value in place.
            Dim checkVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Interno")>
    Public Property Interno() As Boolean
        Get
            ' A null Interno reads as False. The Boolean? read keeps the null visible to
            ' InternoHasValue.
            Dim resultExtended As Boolean? = GetColumnValue(Of Boolean?)(Columns.Interno)

            If Not resultExtended.HasValue Then
                Return False
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Interno, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property InternoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Interno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' When forced to have a value, the column gets False. The Interno getter already
            ' showed False for null, so what it returns stays the same while the stored value
            ' changes from null to False.
            Dim checkVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.Interno)
            If Not value Then
                SetColumnValue(Columns.Interno, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.Interno, False)
            End If
        End Set
    End Property

    <XmlAttribute("Fase")>
    Public Property Fase() As Integer
        Get
            ' Null Fase reads as 0. Insert and Update pass Fase through this property's setter, so
            ' they always store a number and never null.
            Dim resultExtended As Integer? = GetColumnValue(Of Integer?)(Columns.Fase)

            If Not resultExtended.HasValue Then
                Return 0
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fase, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property FaseHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fase).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule as the other HasValue setters: False clears the column, True
            ' fills in 0 only when it is empty, and an existing value is kept.
            Dim checkVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fase)
            If Not value Then
                SetColumnValue(Columns.Fase, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.Fase, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ExamePontos")>
    Public Property ExamePontos() As Integer
        Get
            ' ExamePontos falls back to 0 for null. Any arithmetic on it should check
            ' ExamePontosHasValue first if a missing score must not count as zero.
            Dim resultExtended As Integer? = GetColumnValue(Of Integer?)(Columns.ExamePontos)

            If Not resultExtended.HasValue Then
                Return 0
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ExamePontos, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property ExamePontosHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.ExamePontos).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Clears ExamePontos or fills in 0 on the same rule as the other HasValue setters. A
            ' stored score is never overwritten by setting True.
            Dim checkVal As Integer? = GetColumnValue(Of Integer?)(Columns.ExamePontos)
            If Not value Then
                SetColumnValue(Columns.ExamePontos, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.ExamePontos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name keeps the accented spelling, so serialized output carries that name
    ''' as an attribute.
    ''' </summary>
    <XmlAttribute("Reapreciação")>
    Public Property Reapreciação() As String
        Get
            Return GetColumnValue(Of String)(Columns.Reapreciação)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Reapreciação, value)
        End Set
    End Property

    <XmlAttribute("Outras")>
    Public Property Outras() As String
        Get
            ' Plain text pass-through. Null stays Nothing.
            Return GetColumnValue(Of String)(Columns.Outras)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Outras, value)
        End Set
    End Property

    <XmlAttribute("ExameValores")>
    Public Property ExameValores() As String
        Get
            ' ExameValores is stored as text up to 250 characters even though ExamePontos next to
            ' it is numeric. No conversion between the two happens here.
            Return GetColumnValue(Of String)(Columns.ExameValores)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ExameValores, value)
        End Set
    End Property

    <XmlAttribute("LinhaENES")>
    Public Property LinhaENES() As String
        Get
            ' LinhaENES is read and written as one string, and the 8000-character width declared
            ' in the schema is not enforced by this property.
            Return GetColumnValue(Of String)(Columns.LinhaENES)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LinhaENES, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as the fixed date 1900-01-01. Callers comparing dates should
            ' check CreatedOnHasValue rather than test for that date.
            Dim resultExtended As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

            If Not resultExtended.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null CreatedOn stores 1900-01-01, so the getter returns the same
            ' date before and after, but the column is no longer null when saved.
            Dim checkVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            ' CreatedBy is declared 50 characters wide in the schema. This property passes the
            ' text through unchanged.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' Same fallback as CreatedOn: a null ModifiedOn reads as 1900-01-01.
            Dim resultExtended As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

            If Not resultExtended.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Clears ModifiedOn, or stores 1900-01-01 when True is set on an empty column. An
            ' existing timestamp is left alone.
            Dim checkVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            ' Plain pass-through of the 50-character ModifiedBy text.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Final")>
    Public Property Final() As String
        Get
            ' Final is a text column with no fallback, so null reads as Nothing.
            Return GetColumnValue(Of String)(Columns.Final)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Final, value)
        End Set
    End Property

    <XmlAttribute("Ingresso")>
    Public Property Ingresso() As Boolean
        Get
            ' Null Ingresso reads as False. IngressoHasValue reports whether the column actually
            ' holds a value.
            Dim resultExtended As Boolean? = GetColumnValue(Of Boolean?)(Columns.Ingresso)

            If Not resultExtended.HasValue Then
                Return False
            Else
                Return resultExtended
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Ingresso, value)
        End Set
    End Property

    <XmlIgnore
     >
    Public Property IngressoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Ingresso).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null. True stores False only if the column was null, so an existing
            ' True is kept.
            Dim checkVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.Ingresso)
            If Not value Then
                SetColumnValue(Columns.Ingresso, Nothing)
            ElseIf value And Not checkVal.HasValue Then
                ' Force value check if none set to default
                SetColumnValue(Columns.Ingresso, False)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Many To Many Helpers"

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>

    Public Shared Sub Insert(ByVal varAnoLectivo As Integer, ByVal varCodExame As String, ByVal varCodDisciplina As String, ByVal varFk_Aluno As Integer, ByVal varInterno As Boolean, ByVal varFase As Integer, ByVal varExamePontos As Integer, ByVal varReapreciação As String, ByVal varOutras As String, ByVal varExameValores As String, ByVal varLinhaENES As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFinal As String, ByVal varIngresso As Boolean)
        ' A new instance starts marked new, so the Save below inserts. The key is not set because
        ' the database generates it. Nullable numeric, boolean and date columns cannot be left
        ' null through these parameters: for example, varFase = 0 is saved as 0, not null.
        Dim item As ExameSecundario = New ExameSecundario()

        item.AnoLectivo = varAnoLectivo

        item.CodExame = varCodExame

        item.CodDisciplina = varCodDisciplina

        item.Fk_Aluno = varFk_Aluno

        item.Interno = varInterno

        item.Fase = varFase

        item.ExamePontos = varExamePontos

        item.Reapreciação = varReapreciação

        item.Outras = varOutras

        item.ExameValores = varExameValores

        item.LinhaENES = varLinhaENES

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Final = varFinal

        item.Ingresso = varIngresso

        ' Picks the user name handed to Save: the web request's user when an HttpContext exists,
        ' otherwise the current thread principal, for example in a service or console host.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ExameSecundario As Integer, ByVal varAnoLectivo As Integer, ByVal varCodExame As String, ByVal varCodDisciplina As String, ByVal varFk_Aluno As Integer, ByVal varInterno As Boolean, ByVal varFase As Integer, ByVal varExamePontos As Integer, ByVal varReapreciação As String, ByVal varOutras As String, ByVal varExameValores As String, ByVal varLinhaENES As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFinal As String, ByVal varIngresso As Boolean)
        ' Builds the record from the arguments instead of loading it first, so every column,
        ' including the audit columns, is overwritten with the values passed in.
        Dim item As ExameSecundario = New ExameSecundario()

        ' The key chooses which row is updated. A value that matches no row means the update has
        ' nothing to change.
        item.Pk_ExameSecundario = varPk_ExameSecundario

        item.AnoLectivo = varAnoLectivo

        item.CodExame = varCodExame

        item.CodDisciplina = varCodDisciplina

        item.Fk_Aluno = varFk_Aluno

        item.Interno = varInterno

        item.Fase = varFase

        item.ExamePontos = varExamePontos

        item.Reapreciação = varReapreciação

        item.Outras = varOutras

        item.ExameValores = varExameValores

        item.LinhaENES = varLinhaENES

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Final = varFinal

        item.Ingresso = varIngresso

        ' Clears the new flag that the constructor set, so Save issues an update for the given key
        ' instead of inserting a new row. It must come before Save.
        item.IsNew = False
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Each accessor returns a schema column by position, so the indexes here must follow the order
    ''' of the Add calls in GetTableSchema. For example, index 4 is FK_Aluno, the fifth column
    ''' added. Reordering either side breaks the mapping.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ExameSecundarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CodExameColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CodDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            ' Index 4 matches the FK_Aluno column, the fifth column added to the schema.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property InternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property FaseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ExamePontosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ReapreciaçãoColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is the Reapreciação column, the ninth added.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property OutrasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ExameValoresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property LinhaENESColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 12 to 15 are the audit columns in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy, matching the schema build.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property FinalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property IngressoColumn() As TableSchema.TableColumn
        Get
            ' Index 17 is Ingresso, the last column added, so the schema holds eighteen columns
            ' numbered 0 to 17.
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column names as shared strings used by every property, constructor parameter and
    ''' query that refers to a column by name. Each string must equal the ColumnName set in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure has to declare at least one instance member, and this field
        ''' meets that requirement. The names themselves are all shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The string uses the schema spelling PK_ExameSecundario, not the property spelling
        ''' Pk_ExameSecundario, because lookups match the schema ColumnName.
        ''' </summary>
        Public Shared Pk_ExameSecundario As String = "PK_ExameSecundario"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared CodExame As String = "CodExame"
        Public Shared CodDisciplina As String = "CodDisciplina"
        ''' <summary>
        ''' Same casing rule as the key: FK_Aluno here matches the schema, while the property is
        ''' named Fk_Aluno.
        ''' </summary>
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Interno As String = "Interno"
        Public Shared Fase As String = "Fase"
        Public Shared ExamePontos As String = "ExamePontos"
        Public Shared Reapreciação As String = "Reapreciação"
        Public Shared Outras As String = "Outras"
        Public Shared ExameValores As String = "ExameValores"
        Public Shared LinhaENES As String = "LinhaENES"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Final As String = "Final"
        Public Shared Ingresso As String = "Ingresso"
    End Structure

#End Region

End Class
End Namespace
