' Maps rows of the CA_Dominios table onto Dominio objects through SubSonic's ActiveRecord base
' class. The first constructor call or Schema access builds the table schema once, registers it
' with the SubSonicProviderEnsinoBasico provider and stores it in BaseSchema. The typed column
' accessors and CreateQuery then read that shared schema, the accessors by column position.
' Property getters and setters read and write column values held by the base record, and nullable
' columns are mapped to fixed fallback values plus separate HasValue flags. The shared Insert and
' Update helpers fill a fresh record from their arguments and save it under the current user's
' name.
Option Strict On
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' This is an ActiveRecord class which wraps the CA_Dominios table.
'''</summary>
<Serializable()> _
Partial Public Class Dominio
    Inherits ActiveRecord(Of Dominio)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an empty record ready for insertion. The schema is built before defaults are
    ''' applied, and MarkNew makes a later Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults and applies defaults
    ''' through ForceDefaults only when useDatabaseDefaults is True. With False, this constructor
    ''' applies no defaults at all.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()

        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single entry point for default values, used by every constructor except the Boolean one.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key, Pk_Dominio. The schema has to exist before the
    ''' lookup so the base class knows the table and its key column.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column, e.g. New Dominio(Columns.Descricao, "x"). Using the Columns
    ''' constants keeps the name in step with a column defined in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first. The schema is still built only once, because of the
    ''' guard inside GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
    ''' column accessors work before any Dominio has been constructed.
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
        ' The IsSchemaInitialized guard limits this body to one run per type, so the provider
        ' registration at the end also happens once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("CA_Dominios", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_Dominio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_Dominio.ColumnName = "Pk_Dominio"
            colvarPk_Dominio.DataType = DbType.Int32
            colvarPk_Dominio.MaxLength = 0
            ' The database assigns this key, which is why Insert never sets Pk_Dominio while
            ' Update has to.
            colvarPk_Dominio.AutoIncrement = True
            colvarPk_Dominio.IsNullable = False
            colvarPk_Dominio.IsPrimaryKey = True
            colvarPk_Dominio.IsForeignKey = False
            colvarPk_Dominio.IsReadOnly = False

            schema.Columns.Add(colvarPk_Dominio)

            Dim colvarFk_NivelDeEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_NivelDeEnsino.ColumnName = "Fk_NivelDeEnsino"
            colvarFk_NivelDeEnsino.DataType = DbType.Int32
            colvarFk_NivelDeEnsino.MaxLength = 0
            colvarFk_NivelDeEnsino.AutoIncrement = False
            colvarFk_NivelDeEnsino.IsNullable = False
            colvarFk_NivelDeEnsino.IsPrimaryKey = False
            ' Although the column is named as a foreign key, the schema records it as a plain
            ' Int32 with no relationship metadata.
            colvarFk_NivelDeEnsino.IsForeignKey = False
            colvarFk_NivelDeEnsino.IsReadOnly = False

            schema.Columns.Add(colvarFk_NivelDeEnsino)

            Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Disciplina.ColumnName = "Fk_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = False
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False

            schema.Columns.Add(colvarFk_Disciplina)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            ' Non-nullable AnsiString limited to 500 characters. CreatedBy and ModifiedBy below
            ' are limited to 50.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = False
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False

            schema.Columns.Add(colvarDescricao)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = False
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False

            schema.Columns.Add(colvarAnoLectivo)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            ' From here on every column is nullable. The DateTime, Int32 and Boolean ones get
            ' HasValue companion properties.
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

            Dim colvarIdadeMinima As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIdadeMinima.ColumnName = "IdadeMinima"
            colvarIdadeMinima.DataType = DbType.Int32
            colvarIdadeMinima.MaxLength = 0
            colvarIdadeMinima.AutoIncrement = False
            colvarIdadeMinima.IsNullable = True
            colvarIdadeMinima.IsPrimaryKey = False
            colvarIdadeMinima.IsForeignKey = False
            colvarIdadeMinima.IsReadOnly = False

            schema.Columns.Add(colvarIdadeMinima)

            Dim colvarIdadeMaxima As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIdadeMaxima.ColumnName = "IdadeMaxima"
            colvarIdadeMaxima.DataType = DbType.Int32
            colvarIdadeMaxima.MaxLength = 0
            colvarIdadeMaxima.AutoIncrement = False
            colvarIdadeMaxima.IsNullable = True
            colvarIdadeMaxima.IsPrimaryKey = False
            colvarIdadeMaxima.IsForeignKey = False
            colvarIdadeMaxima.IsReadOnly = False

            schema.Columns.Add(colvarIdadeMaxima)

            Dim colvarMigrado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMigrado.ColumnName = "Migrado"
            colvarMigrado.DataType = DbType.Boolean
            colvarMigrado.MaxLength = 0
            colvarMigrado.AutoIncrement = False
            colvarMigrado.IsNullable = True
            colvarMigrado.IsPrimaryKey = False
            colvarMigrado.IsForeignKey = False
            colvarMigrado.IsReadOnly = False

            schema.Columns.Add(colvarMigrado)

            ' Assigned only after all twelve columns have been added.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_Dominios", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        ' Going through Schema ensures the table schema is built before the query uses it.
        Return New Query(Schema)
    End Function
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name constants to pass to the constructors, queries and property accessors instead of
    ''' literal strings, so a rename is made in one place.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and this field
        ''' satisfies that rule.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_Dominio As String = "Pk_Dominio"
        Public Shared Fk_NivelDeEnsino As String = "Fk_NivelDeEnsino"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared Descricao As String = "Descricao"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared IdadeMinima As String = "IdadeMinima"
        Public Shared IdadeMaxima As String = "IdadeMaxima"
        Public Shared Migrado As String = "Migrado"

    End Structure
#End Region

#Region "Properties"

    ''' <summary>
    ''' XmlAttribute makes each column serialize as an attribute named after the column.
    ''' </summary>
    <XmlAttribute("Pk_Dominio")> _
    Public Property Pk_Dominio() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Dominio)
        End Get
        Set(ByVal value As Integer)
            ' Setting the auto-increment key matters for Update, which uses it to identify the row
            ' to change.
            SetColumnValue(Columns.Pk_Dominio, value)
        End Set
    End Property

    <XmlAttribute("Fk_NivelDeEnsino")> _
    Public Property Fk_NivelDeEnsino() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_NivelDeEnsino)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelDeEnsino, value)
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

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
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

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim returnValue As DateTime
            ' Read as nullable so a database NULL can be detected. A NULL then comes back as 1
            ' January 1900, so callers can't tell a stored 1900-01-01 from NULL without
            ' CreatedOnHasValue.
            Dim resultValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If resultValue Is Nothing Then
                returnValue = New DateTime(1900, 1, 1)
            Else
                returnValue = resultValue.Value
            End If
            Return returnValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of serialized output. It only reports or changes the null
    ''' state of CreatedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim haveValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' False clears the column to NULL. True on a NULL column stores the 1900-01-01
            ' placeholder. True on a column that already holds a date leaves it unchanged.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim returnValue As DateTime
            ' Same NULL-to-1900-01-01 mapping as CreatedOn.
            Dim resultValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If resultValue Is Nothing Then
                returnValue = New DateTime(1900, 1, 1)
            Else
                returnValue = resultValue.Value
            End If
            Return returnValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim haveValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                ' Clearing to NULL makes the getter return the 1900-01-01 placeholder from then
                ' on.
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not haveValue.HasValue Then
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

    <XmlAttribute("IdadeMinima")> _
    Public Property IdadeMinima() As Integer
        Get
            ' NULL reads as 0, so an unset age and a stored age of 0 look alike.
            ' IdadeMinimaHasValue tells them apart.
            Dim resultValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeMinima)
            If resultValue Is Nothing Then
                Return 0
            Else
                Return resultValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IdadeMinima, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IdadeMinimaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.IdadeMinima) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim haveValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeMinima)
            If Not value Then
                SetColumnValue(Columns.IdadeMinima, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                ' Giving a NULL column a value stores 0, which matches what the getter already
                ' returned.
                SetColumnValue(Columns.IdadeMinima, 0)
            End If
        End Set
    End Property
    <XmlAttribute("IdadeMaxima")> _
    Public Property IdadeMaxima() As Integer
        Get
            ' Same NULL-to-0 mapping as IdadeMinima.
            Dim resultValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeMaxima)
            If resultValue Is Nothing Then
                Return 0
            Else
                Return resultValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IdadeMaxima, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IdadeMaximaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.IdadeMaxima) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim haveValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeMaxima)
            If Not value Then
                ' After this, IdadeMaxima reads 0 and IdadeMaximaHasValue reads False.
                SetColumnValue(Columns.IdadeMaxima, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.IdadeMaxima, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Migrado")> _
    Public Property Migrado() As Boolean
        Get
            ' NULL reads as False, so only MigradoHasValue distinguishes an unset flag from a
            ' stored False.
            Dim resultValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Migrado)
            If resultValue Is Nothing Then
                Return False
            Else
                Return resultValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Migrado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MigradoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Migrado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim haveValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Migrado)
            If Not value Then
                SetColumnValue(Columns.Migrado, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                ' Stores False, the same value the getter reported while the column was NULL.
                SetColumnValue(Columns.Migrado, False)
            End If
        End Set
    End Property

#End Region


#Region "Methods"

#Region "Insert"
    ''' <summary>
    ''' Inserts one row from the given values without returning the record, so the generated
    ''' Pk_Dominio isn't passed back to the caller. Every nullable column receives a concrete value
    ''' here; for example, varIdadeMinima = 0 is stored as 0, not NULL.
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varFk_NivelDeEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varDescricao As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varIdadeMinima As Integer, ByVal varIdadeMaxima As Integer, ByVal varMigrado As Boolean)
        ' The parameterless constructor applies defaults and marks the record new, so the Save
        ' below performs an insert.
        Dim item As Dominio = New Dominio()

        item.Fk_NivelDeEnsino = varFk_NivelDeEnsino
        item.Fk_Disciplina = varFk_Disciplina
        item.Descricao = varDescricao
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.IdadeMinima = varIdadeMinima
        item.IdadeMaxima = varIdadeMaxima
        item.Migrado = varMigrado

        ' Inside a web request the acting user's name comes from the request's user. Otherwise it
        ' comes from the thread's current principal. The name is handed to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Update"
    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_Dominio with the values passed,
    ''' including the creation audit fields.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_Dominio As Integer, ByVal varFk_NivelDeEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varDescricao As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varIdadeMinima As Integer, ByVal varIdadeMaxima As Integer, ByVal varMigrado As Boolean)
        Dim item As Dominio = New Dominio()

        ' This key selects the row that the update targets.
        item.Pk_Dominio = varPk_Dominio
        item.Fk_NivelDeEnsino = varFk_NivelDeEnsino
        item.Fk_Disciplina = varFk_Disciplina
        item.Descricao = varDescricao
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.IdadeMinima = varIdadeMinima
        item.IdadeMaxima = varIdadeMaxima
        item.Migrado = varMigrado
        ' New Dominio() marked the record as new, and clearing IsNew makes Save update the
        ' existing row instead of inserting another one. No load happens first, so the values
        ' above replace the stored ones without being compared.
        item.IsNew = False

        ' The acting user's name comes from the same source as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed accessor returns a column by its position in the Columns.Add sequence of
    ''' GetTableSchema. Pk_Dominio was added first, so its index is 0.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DominioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelDeEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' CreatedOn was the sixth column added, hence index 5.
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

    Public Shared ReadOnly Property IdadeMinimaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property IdadeMaximaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property MigradoColumn() As TableSchema.TableColumn
        Get
            ' Migrado, the twelfth and last column added, sits at index 11.
            Return Schema.Columns(11)
        End Get
    End Property

#End Region
End Class
End Namespace
