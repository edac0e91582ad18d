' Maps rows of the dbo table D_AvaliacaoQualitativaNivelEnsino, reached through the provider
' "SubSonicProviderEnsinoBasico", onto a SubSonic ActiveRecord. Every constructor first calls
' SetSQLProps, which builds the table schema once and registers it with the provider. The instance
' properties then read and write column values by the names held in the Columns structure. The
' typed column accessors index Schema.Columns by position, so they depend on the order in which
' GetTableSchema adds columns. Nullable integer and date columns appear as non-nullable values
' with fallbacks, each paired with a HasValue flag, and the shared Insert and Update build an
' entity and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' One instance stands for one row of the table, and the shared members give access to its schema
''' and query objects.
''' </summary>
<Serializable()> _
Public Class AvaliacaoQualitativaNivelEnsino
    Inherits ActiveRecord(Of AvaliacaoQualitativaNivelEnsino)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds a blank record: the schema is prepared first because the default values and column
    ''' storage depend on it, and MarkNew flags the object so that Save performs an insert.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, so the
    ''' columns start without any defaults applied; the record is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies the defaults that the parameterless and loading constructors use.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID; unlike the other constructors, this one and
    ''' the column-value constructor do not call MarkNew, so the loaded state decides whether Save
    ''' inserts or updates.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the database column names held in Columns; the first matching
    ''' row is loaded into this instance.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    
    ''' <summary>
    ''' Shared so that Schema can build the table definition before any instance exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily on first access, so CreateQuery and the typed column properties
    ''' work without a constructor having run.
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
    ''' Does the work only while IsSchemaInitialized is False, so repeated constructor calls reuse
    ''' one shared definition. Columns are added in the order PK, two FK ints, CreatedOn, CreatedBy,
    ''' ModifiedOn, ModifiedBy, which gives them indices 0 to 6 for the typed column properties.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_AvaliacaoQualitativaNivelEnsino", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_AvaliacaoQualitativaNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_AvaliacaoQualitativaNivelEnsino.ColumnName = "PK_AvaliacaoQualitativaNivelEnsino"
            colvarPk_AvaliacaoQualitativaNivelEnsino.DataType = DbType.Int32
            colvarPk_AvaliacaoQualitativaNivelEnsino.MaxLength = 0
            ' Auto-incrementing and not nullable: the database assigns the key, which is why
            ' Insert never sets it.
            colvarPk_AvaliacaoQualitativaNivelEnsino.AutoIncrement = True
            colvarPk_AvaliacaoQualitativaNivelEnsino.IsNullable = False
            colvarPk_AvaliacaoQualitativaNivelEnsino.IsPrimaryKey = True
            colvarPk_AvaliacaoQualitativaNivelEnsino.IsForeignKey = False
            colvarPk_AvaliacaoQualitativaNivelEnsino.IsReadOnly = False
            schema.Columns.Add(colvarPk_AvaliacaoQualitativaNivelEnsino)

            Dim colvarFk_TabelaAvaliacaoQuantitativaQualitativa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.ColumnName = "FK_TabelaAvaliacaoQuantitativaQualitativa"
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.DataType = DbType.Int32
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.MaxLength = 0
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.AutoIncrement = False
            ' Nullable in the schema, which is why the property below has a HasValue companion and
            ' maps NULL to 0.
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.IsNullable = True
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.IsPrimaryKey = False
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.IsForeignKey = False
            colvarFk_TabelaAvaliacaoQuantitativaQualitativa.IsReadOnly = False
            schema.Columns.Add(colvarFk_TabelaAvaliacaoQuantitativaQualitativa)

            Dim colvarFk_NivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
            colvarFk_NivelEnsino.DataType = DbType.Int32
            colvarFk_NivelEnsino.MaxLength = 0
            colvarFk_NivelEnsino.AutoIncrement = False
            colvarFk_NivelEnsino.IsNullable = True
            colvarFk_NivelEnsino.IsPrimaryKey = False
            colvarFk_NivelEnsino.IsForeignKey = False
            colvarFk_NivelEnsino.IsReadOnly = False
            schema.Columns.Add(colvarFk_NivelEnsino)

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

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' Non-Unicode text of at most 50 characters; ModifiedBy uses the same limits.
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

            ' BaseSchema is set before registration, so the Schema property returns this object
            ' from then on.
            BaseSchema = schema
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_AvaliacaoQualitativaNivelEnsino", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a query against this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    
    ''' <summary>
    ''' Serialized as an XML attribute; after a successful insert it holds the key assigned by the
    ''' database.
    ''' </summary>
    <XmlAttribute("Pk_AvaliacaoQualitativaNivelEnsino")> _
    Public Property Pk_AvaliacaoQualitativaNivelEnsino() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_AvaliacaoQualitativaNivelEnsino)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_AvaliacaoQualitativaNivelEnsino, value)
        End Set
    End Property

    
    ''' <summary>
    ''' A NULL column reads as 0, so a stored 0 and a NULL look the same here; use
    ''' Fk_TabelaAvaliacaoQuantitativaQualitativaHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_TabelaAvaliacaoQuantitativaQualitativa")> _
    Public Property Fk_TabelaAvaliacaoQuantitativaQualitativa() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaAvaliacaoQuantitativaQualitativa)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TabelaAvaliacaoQuantitativaQualitativa, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML. Setting False writes Nothing, which stores NULL. Setting True when the
    ''' column is NULL writes 0. Setting True when a value exists leaves it unchanged. For example,
    ''' if the column holds 7, setting True keeps 7, while setting False then True gives 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TabelaAvaliacaoQuantitativaQualitativaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaAvaliacaoQuantitativaQualitativa) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaAvaliacaoQuantitativaQualitativa)
            If Not value Then
                SetColumnValue(Columns.Fk_TabelaAvaliacaoQuantitativaQualitativa, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_TabelaAvaliacaoQuantitativaQualitativa, 0)
            End If
        End Set
    End Property

    
    ''' <summary>
    ''' Same NULL-to-0 reading as the other FK column; check Fk_NivelEnsinoHasValue to detect NULL.
    ''' </summary>
    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as the other HasValue flags: False stores NULL, and True fills a NULL with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_NivelEnsinoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
            If Not value Then
                SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_NivelEnsino, 0)
            End If
        End Set
    End Property

    
    ''' <summary>
    ''' A NULL date reads as 1 January 1900 rather than raising an error, so callers cannot tell
    ''' NULL from that stored date without CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = columnValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a NULL column stores 1 January 1900, the same date the getter returns for
    ''' NULL, so the visible value does not change while the column stops being NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    
    ''' <summary>
    ''' Returns Nothing when the column is NULL; no fallback is applied to string columns.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    
    ''' <summary>
    ''' Same 1 January 1900 fallback as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = columnValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Same NULL handling as CreatedOnHasValue, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    
    ''' <summary>
    ''' Returns Nothing for NULL, and holds at most 50 characters in the schema.
    ''' </summary>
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


#Region "Shared DML Methods"
	''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varFk_TabelaAvaliacaoQuantitativaQualitativa As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' The parameterless constructor marks the item new, and the key is left unset because the
        ' database generates it.
        Dim item As New AvaliacaoQualitativaNivelEnsino()

        item.Fk_TabelaAvaliacaoQuantitativaQualitativa = varFk_TabelaAvaliacaoQuantitativaQualitativa

        item.Fk_NivelEnsino = varFk_NivelEnsino

        ' The date parameters are non-nullable, so this method cannot store NULL in either date
        ' column.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy


        ' The user name passed to Save comes from the web request's user when running under
        ' ASP.NET, and from the current thread's principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

	''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_AvaliacaoQualitativaNivelEnsino As Integer, ByVal varFk_TabelaAvaliacaoQuantitativaQualitativa As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Builds a fresh object instead of loading the row, so every column is overwritten with
        ' the arguments, including the Created fields.
        Dim item As New AvaliacaoQualitativaNivelEnsino()

        item.Pk_AvaliacaoQualitativaNivelEnsino = varPk_AvaliacaoQualitativaNivelEnsino

        item.Fk_TabelaAvaliacaoQuantitativaQualitativa = varFk_TabelaAvaliacaoQuantitativaQualitativa

        item.Fk_NivelEnsino = varFk_NivelEnsino

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Required because the constructor called MarkNew; without this line, Save would insert a
        ' new row instead of updating the row identified by varPk_AvaliacaoQualitativaNivelEnsino.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

    

#Region "Typed Columns"
    ''' <summary>
    ''' Index 0 matches the first column added in GetTableSchema; the indices in the properties
    ''' below depend on that order in the same way.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AvaliacaoQualitativaNivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    
    Public Shared ReadOnly Property Fk_TabelaAvaliacaoQuantitativaQualitativaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    
    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    
#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' These strings are the database column names; they must match the ColumnName values in
    ''' GetTableSchema because GetColumnValue, SetColumnValue and LoadByParam look up columns by
    ''' them.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        
        Public Shared Pk_AvaliacaoQualitativaNivelEnsino As String = "PK_AvaliacaoQualitativaNivelEnsino"
        
        Public Shared Fk_TabelaAvaliacaoQuantitativaQualitativa As String = "FK_TabelaAvaliacaoQuantitativaQualitativa"
        
        Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
	End Structure

#End Region
End Class

End Namespace
