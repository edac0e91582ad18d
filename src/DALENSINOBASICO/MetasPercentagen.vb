' Maps one row of the CA_MetasPercentagens table, reached through the SubSonicProviderEnsinoBasico
' provider, to a SubSonic ActiveRecord object. A shared table schema is built once on first use
' and registered with that provider. The constructors, the Schema property, CreateQuery and the
' typed column accessors all go through that schema. Each property reads and writes its column by
' a name taken from the Columns structure. Each nullable number or date column has two properties:
' one reports null as a fixed default value, and a HasValue flag tells whether a value is stored.
' The shared Insert and Update methods build a fresh record from their arguments and save it under
' the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' This is an ActiveRecord class which wraps the CA_MetasPercentagens table.
''' </summary>
<Serializable()> _
Public Class MetasPercentagen
    Inherits ActiveRecord(Of MetasPercentagen)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record for insertion. The schema must exist before SetDefaults runs. MarkNew
    ''' makes a later Save insert a row rather than update one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the parameterless
    ''' constructor. When it is True, ForceDefaults supplies them in place of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are applied first and are then
    ''' overwritten by whatever the load reads.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName matches columnValue. columnName should be one of the names
    ''' held in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, and so does Schema, so the table definition is in place
    ''' before any column is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily while BaseSchema is still Nothing. The typed column properties and
    ''' CreateQuery rely on this, not on a constructor having run.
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
    ''' The body runs only while IsSchemaInitialized is false, so later calls do nothing. The order
    ''' in which columns are added fixes their indexes, and the Typed Columns region reads those
    ''' indexes by position.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("CA_MetasPercentagens", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_MetaPercentagem As New TableSchema.TableColumn(schemaTable)
            colvarPk_MetaPercentagem.ColumnName = "Pk_MetaPercentagem"
            colvarPk_MetaPercentagem.DataType = DbType.Int32
            colvarPk_MetaPercentagem.MaxLength = 0
            ' The key is an identity column, so Insert never sets it and the database assigns it
            ' on save.
            colvarPk_MetaPercentagem.AutoIncrement = True
            colvarPk_MetaPercentagem.IsNullable = False
            colvarPk_MetaPercentagem.IsPrimaryKey = True
            colvarPk_MetaPercentagem.IsForeignKey = False
            colvarPk_MetaPercentagem.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_MetaPercentagem)

            Dim colvarFk_NivelEnsino As New TableSchema.TableColumn(schemaTable)
            colvarFk_NivelEnsino.ColumnName = "Fk_NivelEnsino"
            colvarFk_NivelEnsino.DataType = DbType.Int32
            colvarFk_NivelEnsino.MaxLength = 0
            colvarFk_NivelEnsino.AutoIncrement = False
            colvarFk_NivelEnsino.IsNullable = False
            colvarFk_NivelEnsino.IsPrimaryKey = False
            colvarFk_NivelEnsino.IsForeignKey = False
            colvarFk_NivelEnsino.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_NivelEnsino)

            Dim colvarFk_Disciplina As New TableSchema.TableColumn(schemaTable)
            colvarFk_Disciplina.ColumnName = "Fk_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = False
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Disciplina)

            ' Percentagem, Fk_Ano, CreatedOn and ModifiedOn are nullable and get HasValue
            ' companion properties below. CreatedBy and ModifiedBy are nullable strings with no
            ' companion flag.
            Dim colvarPercentagem As New TableSchema.TableColumn(schemaTable)
            colvarPercentagem.ColumnName = "Percentagem"
            colvarPercentagem.DataType = DbType.Int32
            colvarPercentagem.MaxLength = 0
            colvarPercentagem.AutoIncrement = False
            colvarPercentagem.IsNullable = True
            colvarPercentagem.IsPrimaryKey = False
            colvarPercentagem.IsForeignKey = False
            colvarPercentagem.IsReadOnly = False
            schemaTable.Columns.Add(colvarPercentagem)

            Dim colvarAnoLectivo As New TableSchema.TableColumn(schemaTable)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = False
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnoLectivo)

            Dim colvarFk_Ano As New TableSchema.TableColumn(schemaTable)
            colvarFk_Ano.ColumnName = "Fk_Ano"
            colvarFk_Ano.DataType = DbType.Int32
            colvarFk_Ano.MaxLength = 0
            colvarFk_Ano.AutoIncrement = False
            colvarFk_Ano.IsNullable = True
            colvarFk_Ano.IsPrimaryKey = False
            colvarFk_Ano.IsForeignKey = False
            colvarFk_Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Ano)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
            ' characters. The same applies to ModifiedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' Schema tests this field to decide whether the schema still needs to be built.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_MetasPercentagens", schemaTable)
        End If
    End Sub
    ''' <summary>
    ''' Starts a SubSonic Query against this table. Going through Schema builds the schema first if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    <XmlAttribute("Pk_MetaPercentagem")> _
    Public Property Pk_MetaPercentagem() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MetaPercentagem)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MetaPercentagem, value)
        End Set
    End Property

    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_NivelEnsino)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property

    <XmlAttribute("Percentagem")> _
    Public Property Percentagem() As Integer
        Get
            ' A null Percentagem reads as 0, so a 0 from this getter does not prove that a zero is
            ' stored. Check PercentagemHasValue to tell the two apart.
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Percentagem)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any value set here, including 0, makes the column non-null.
            SetColumnValue(Columns.Percentagem, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PercentagemHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Percentagem).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null, and setting True fills a null column with 0. Setting True
            ' when a value already exists leaves it unchanged. For example, null then True gives
            ' 0, while 35 then True stays 35.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Percentagem)
            If Not value Then
                SetColumnValue(Columns.Percentagem, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Percentagem, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            ' Uses the same null-to-0 mapping as Percentagem. Use Fk_AnoHasValue to see whether a
            ' value is stored.
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors PercentagemHasValue: False clears the column to null, True on a null column
            ' stores 0, and otherwise nothing changes.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A null date is reported as 1 January 1900 instead of failing. Test CreatedOnHasValue
            ' rather than comparing against that date.
            Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column. True on a null column stores the same 1900-01-01
            ' placeholder that the getter already returns for null, so the visible value stays the
            ' same but the column stops being null.
            Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Returns the stored string. Unlike the nullable number and date columns, there is no
            ' placeholder and no HasValue flag.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' Uses the same 1900-01-01 placeholder for null as CreatedOn.
            Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rules as CreatedOnHasValue, using the same placeholder date.
            Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property


#End Region

#Region "Factory Methods"

    Public Shared Sub Insert(ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varPercentagem As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_Ano As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' The parameterless constructor marks the record as new, so Save inserts it. Every
        ' nullable column receives a concrete value here, so a Percentagem of 0 or a CreatedOn of
        ' 1900-01-01 is written as that value and never as null.
        Dim item As New MetasPercentagen()

        item.Fk_NivelEnsino = varFk_NivelEnsino
        item.Fk_Disciplina = varFk_Disciplina
        item.Percentagem = varPercentagem
        item.AnoLectivo = varAnoLectivo
        item.Fk_Ano = varFk_Ano
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Under ASP.NET, Save receives the web request's user name. Otherwise it receives the name
        ' of the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    Public Shared Sub Update(ByVal varPk_MetaPercentagem As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varPercentagem As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_Ano As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' Builds the record in memory instead of loading the existing row, so each column gets
        ' exactly the argument passed. Callers must supply the current values of any fields they
        ' do not mean to change.
        Dim item As New MetasPercentagen()

        item.Pk_MetaPercentagem = varPk_MetaPercentagem
        item.Fk_NivelEnsino = varFk_NivelEnsino
        item.Fk_Disciplina = varFk_Disciplina
        item.Percentagem = varPercentagem
        item.AnoLectivo = varAnoLectivo
        item.Fk_Ano = varFk_Ano
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save issue an update keyed on varPk_MetaPercentagem instead of an
        ' insert.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_MetaPercentagemColumn() As TableSchema.TableColumn
        Get
            ' Indexes 0 through 9 follow the order of the Columns.Add calls in GetTableSchema.
            ' Reordering those calls would make these accessors return the wrong column.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property PercentagemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that the properties pass to GetColumnValue and SetColumnValue. Each
    ''' name must match a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_MetaPercentagem As String = "Pk_MetaPercentagem"
        Public Shared Fk_NivelEnsino As String = "Fk_NivelEnsino"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared Percentagem As String = "Percentagem"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Fk_Ano As String = "Fk_Ano"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region

End Class

End Namespace
