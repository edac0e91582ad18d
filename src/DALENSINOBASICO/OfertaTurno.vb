' Maps rows of the dbo.M_OfertaTurno table onto a SubSonic ActiveRecord class, so each instance
' holds the twenty column values of one row and saves itself through the provider named
' SubSonicProviderEnsinoBasico. Every constructor first builds or reuses a shared table schema.
' That schema is created once, kept in BaseSchema and registered with the same provider, and the
' typed column properties and CreateQuery reach it through Schema. Instance properties read and
' write column values by the names held in the Columns structure, turning database nulls into 0,
' False or 1 January 1900 on read, while paired HasValue properties expose and control the null
' state. The shared Insert and Update methods take one value per column, fill a fresh instance and
' save it under the current web or thread user name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Table: M_OfertaTurno
''' Primary Key: PK_OfertaTurno
''' </summary>
<Serializable()>
Public Class OfertaTurno
    Inherits SubSonic.ActiveRecord(Of OfertaTurno)
#Region "Default Settings"
    ''' <summary>
    ''' Creates an empty record meant for inserting. SetSQLProps runs first so the shared schema is
    ''' in place before defaults are applied and before the record is marked new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        ' MarkNew flags the record as not yet stored, so a later Save inserts a row rather than
        ' updating one.
        MarkNew()
    End Sub
    ''' <summary>
    ''' With useDatabaseDefaults set to False, no defaults are applied at all, because
    ''' InitSetDefaults is not called on this path. With True, ForceDefaults is used instead. Either
    ''' way the record ends up marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    ''' <summary>
    ''' Lets the three constructors that want ordinary defaults (the parameterless one, the key one
    ''' and the column-value one) share a single call to the base SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the existing row whose PK_OfertaTurno equals keyID. The schema is built first so the
    ''' key column is known, and defaults are set before the load runs.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where the named column equals columnValue. Pass a name from the Columns
    ''' structure, such as Columns.Numero, so the spelling matches the schema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' Shared entry point that makes sure the table schema exists. Calling it again is cheap,
    ''' because GetTableSchema skips its body once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Exposes the shared schema lazily. The first read builds it through SetSQLProps, and every
    ''' later read returns the same object stored in BaseSchema.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description only while IsSchemaInitialized reports False. Once BaseSchema
    ''' is assigned at the end, later calls skip the whole block.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("M_OfertaTurno", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tblSchema.Columns = New TableSchema.TableColumnCollection
            ' dbo is the schema owner used to qualify M_OfertaTurno.
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_OfertaTurno As New TableSchema.TableColumn(tblSchema)
            colvarPk_OfertaTurno.ColumnName = "PK_OfertaTurno"
            colvarPk_OfertaTurno.DataType = DbType.Int32
            colvarPk_OfertaTurno.MaxLength = 0
            ' The key is auto-incremented and not nullable, so the database assigns it. That is
            ' why Insert never sets Pk_OfertaTurno.
            colvarPk_OfertaTurno.AutoIncrement = True
            colvarPk_OfertaTurno.IsNullable = False
            colvarPk_OfertaTurno.IsPrimaryKey = True
            colvarPk_OfertaTurno.IsForeignKey = False
            colvarPk_OfertaTurno.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_OfertaTurno)
            
            Dim colvarFk_OfertaCurricular As New TableSchema.TableColumn(tblSchema)
            ' This column is nullable and marked neither as key nor as foreign key. The
            ' Fk_OfertaCurricular property reads a null here as 0.
            colvarFk_OfertaCurricular.ColumnName = "FK_OfertaCurricular"
            colvarFk_OfertaCurricular.DataType = DbType.Int32
            colvarFk_OfertaCurricular.MaxLength = 0
            colvarFk_OfertaCurricular.AutoIncrement = False
            colvarFk_OfertaCurricular.IsNullable = True
            colvarFk_OfertaCurricular.IsPrimaryKey = False
            colvarFk_OfertaCurricular.IsForeignKey = False
            colvarFk_OfertaCurricular.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_OfertaCurricular)
            
            Dim colvarNumero As New TableSchema.TableColumn(tblSchema)
            colvarNumero.ColumnName = "Numero"
            colvarNumero.DataType = DbType.Int32
            colvarNumero.MaxLength = 0
            colvarNumero.AutoIncrement = False
            colvarNumero.IsNullable = True
            colvarNumero.IsPrimaryKey = False
            colvarNumero.IsForeignKey = False
            colvarNumero.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumero)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' This is a nullable date. The CreatedOn property substitutes 1 January 1900 when it
            ' is null.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' MaxLength 50 applies only to the two AnsiString user-name columns. Numeric, date and
            ' boolean columns carry 0 because a length does not apply to them.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)
            
            Dim colvarNumeroInicialSumario As New TableSchema.TableColumn(tblSchema)
            ' The remaining columns are all nullable integers or booleans and are read through
            ' GetValueOrDefault, so null surfaces as 0 or False.
            colvarNumeroInicialSumario.ColumnName = "NumeroInicialSumario"
            colvarNumeroInicialSumario.DataType = DbType.Int32
            colvarNumeroInicialSumario.MaxLength = 0
            colvarNumeroInicialSumario.AutoIncrement = False
            colvarNumeroInicialSumario.IsNullable = True
            colvarNumeroInicialSumario.IsPrimaryKey = False
            colvarNumeroInicialSumario.IsForeignKey = False
            colvarNumeroInicialSumario.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroInicialSumario)
            
            ' The Previstas and Intercalares columns each come in sets of three (1P, 2P, 3P), with
            ' the integers first and then the matching Bloqueadas booleans. For example,
            ' Previstas1P to Previstas3P sit at indices 8 to 10 and their Bloqueadas flags at 11
            ' to 13, while Intercalares1P to Intercalares3P sit at 14 to 16 and their flags at 17
            ' to 19.
            Dim colvarPrevistas1P As New TableSchema.TableColumn(tblSchema)
            colvarPrevistas1P.ColumnName = "Previstas1P"
            colvarPrevistas1P.DataType = DbType.Int32
            colvarPrevistas1P.MaxLength = 0
            colvarPrevistas1P.AutoIncrement = False
            colvarPrevistas1P.IsNullable = True
            colvarPrevistas1P.IsPrimaryKey = False
            colvarPrevistas1P.IsForeignKey = False
            colvarPrevistas1P.IsReadOnly = False
            tblSchema.Columns.Add(colvarPrevistas1P)
            
            Dim colvarPrevistas2P As New TableSchema.TableColumn(tblSchema)
            colvarPrevistas2P.ColumnName = "Previstas2P"
            colvarPrevistas2P.DataType = DbType.Int32
            colvarPrevistas2P.MaxLength = 0
            colvarPrevistas2P.AutoIncrement = False
            colvarPrevistas2P.IsNullable = True
            colvarPrevistas2P.IsPrimaryKey = False
            colvarPrevistas2P.IsForeignKey = False
            colvarPrevistas2P.IsReadOnly = False
            tblSchema.Columns.Add(colvarPrevistas2P)
            
            Dim colvarPrevistas3P As New TableSchema.TableColumn(tblSchema)
            colvarPrevistas3P.ColumnName = "Previstas3P"
            colvarPrevistas3P.DataType = DbType.Int32
            colvarPrevistas3P.MaxLength = 0
            colvarPrevistas3P.AutoIncrement = False
            colvarPrevistas3P.IsNullable = True
            colvarPrevistas3P.IsPrimaryKey = False
            colvarPrevistas3P.IsForeignKey = False
            colvarPrevistas3P.IsReadOnly = False
            tblSchema.Columns.Add(colvarPrevistas3P)
            
            Dim colvarPrevistas1PBloqueadas As New TableSchema.TableColumn(tblSchema)
            colvarPrevistas1PBloqueadas.ColumnName = "Previstas1PBloqueadas"
            ' Boolean columns are nullable, so a stored value may be True, False or null. The
            ' properties below collapse null to False on read.
            colvarPrevistas1PBloqueadas.DataType = DbType.Boolean
            colvarPrevistas1PBloqueadas.MaxLength = 0
            colvarPrevistas1PBloqueadas.AutoIncrement = False
            colvarPrevistas1PBloqueadas.IsNullable = True
            colvarPrevistas1PBloqueadas.IsPrimaryKey = False
            colvarPrevistas1PBloqueadas.IsForeignKey = False
            colvarPrevistas1PBloqueadas.IsReadOnly = False
            tblSchema.Columns.Add(colvarPrevistas1PBloqueadas)
            
            Dim colvarPrevistas2PBloqueadas As New TableSchema.TableColumn(tblSchema)
            colvarPrevistas2PBloqueadas.ColumnName = "Previstas2PBloqueadas"
            colvarPrevistas2PBloqueadas.DataType = DbType.Boolean
            colvarPrevistas2PBloqueadas.MaxLength = 0
            colvarPrevistas2PBloqueadas.AutoIncrement = False
            colvarPrevistas2PBloqueadas.IsNullable = True
            colvarPrevistas2PBloqueadas.IsPrimaryKey = False
            colvarPrevistas2PBloqueadas.IsForeignKey = False
            colvarPrevistas2PBloqueadas.IsReadOnly = False
            tblSchema.Columns.Add(colvarPrevistas2PBloqueadas)
            
            Dim colvarPrevistas3PBloqueadas As New TableSchema.TableColumn(tblSchema)
            colvarPrevistas3PBloqueadas.ColumnName = "Previstas3PBloqueadas"
            colvarPrevistas3PBloqueadas.DataType = DbType.Boolean
            colvarPrevistas3PBloqueadas.MaxLength = 0
            colvarPrevistas3PBloqueadas.AutoIncrement = False
            colvarPrevistas3PBloqueadas.IsNullable = True
            colvarPrevistas3PBloqueadas.IsPrimaryKey = False
            colvarPrevistas3PBloqueadas.IsForeignKey = False
            colvarPrevistas3PBloqueadas.IsReadOnly = False
            tblSchema.Columns.Add(colvarPrevistas3PBloqueadas)
            
            Dim colvarIntercalares1P As New TableSchema.TableColumn(tblSchema)
            colvarIntercalares1P.ColumnName = "Intercalares1P"
            colvarIntercalares1P.DataType = DbType.Int32
            colvarIntercalares1P.MaxLength = 0
            colvarIntercalares1P.AutoIncrement = False
            colvarIntercalares1P.IsNullable = True
            colvarIntercalares1P.IsPrimaryKey = False
            colvarIntercalares1P.IsForeignKey = False
            colvarIntercalares1P.IsReadOnly = False
            tblSchema.Columns.Add(colvarIntercalares1P)
            
            Dim colvarIntercalares2P As New TableSchema.TableColumn(tblSchema)
            colvarIntercalares2P.ColumnName = "Intercalares2P"
            colvarIntercalares2P.DataType = DbType.Int32
            colvarIntercalares2P.MaxLength = 0
            colvarIntercalares2P.AutoIncrement = False
            colvarIntercalares2P.IsNullable = True
            colvarIntercalares2P.IsPrimaryKey = False
            colvarIntercalares2P.IsForeignKey = False
            colvarIntercalares2P.IsReadOnly = False
            tblSchema.Columns.Add(colvarIntercalares2P)
            
            Dim colvarIntercalares3P As New TableSchema.TableColumn(tblSchema)
            colvarIntercalares3P.ColumnName = "Intercalares3P"
            colvarIntercalares3P.DataType = DbType.Int32
            colvarIntercalares3P.MaxLength = 0
            colvarIntercalares3P.AutoIncrement = False
            colvarIntercalares3P.IsNullable = True
            colvarIntercalares3P.IsPrimaryKey = False
            colvarIntercalares3P.IsForeignKey = False
            colvarIntercalares3P.IsReadOnly = False
            tblSchema.Columns.Add(colvarIntercalares3P)
            
            Dim colvarIntercalares1PBloqueadas As New TableSchema.TableColumn(tblSchema)
            colvarIntercalares1PBloqueadas.ColumnName = "Intercalares1PBloqueadas"
            colvarIntercalares1PBloqueadas.DataType = DbType.Boolean
            colvarIntercalares1PBloqueadas.MaxLength = 0
            colvarIntercalares1PBloqueadas.AutoIncrement = False
            colvarIntercalares1PBloqueadas.IsNullable = True
            colvarIntercalares1PBloqueadas.IsPrimaryKey = False
            colvarIntercalares1PBloqueadas.IsForeignKey = False
            colvarIntercalares1PBloqueadas.IsReadOnly = False
            tblSchema.Columns.Add(colvarIntercalares1PBloqueadas)
            
            Dim colvarIntercalares2PBloqueadas As New TableSchema.TableColumn(tblSchema)
            colvarIntercalares2PBloqueadas.ColumnName = "Intercalares2PBloqueadas"
            colvarIntercalares2PBloqueadas.DataType = DbType.Boolean
            colvarIntercalares2PBloqueadas.MaxLength = 0
            colvarIntercalares2PBloqueadas.AutoIncrement = False
            colvarIntercalares2PBloqueadas.IsNullable = True
            colvarIntercalares2PBloqueadas.IsPrimaryKey = False
            colvarIntercalares2PBloqueadas.IsForeignKey = False
            colvarIntercalares2PBloqueadas.IsReadOnly = False
            tblSchema.Columns.Add(colvarIntercalares2PBloqueadas)
            
            Dim colvarIntercalares3PBloqueadas As New TableSchema.TableColumn(tblSchema)
            colvarIntercalares3PBloqueadas.ColumnName = "Intercalares3PBloqueadas"
            colvarIntercalares3PBloqueadas.DataType = DbType.Boolean
            colvarIntercalares3PBloqueadas.MaxLength = 0
            colvarIntercalares3PBloqueadas.AutoIncrement = False
            colvarIntercalares3PBloqueadas.IsNullable = True
            colvarIntercalares3PBloqueadas.IsPrimaryKey = False
            colvarIntercalares3PBloqueadas.IsForeignKey = False
            colvarIntercalares3PBloqueadas.IsReadOnly = False
            tblSchema.Columns.Add(colvarIntercalares3PBloqueadas)
            
            ' Assigning BaseSchema is what lets Schema stop calling SetSQLProps. It happens after
            ' the last column has been added, so the object stored here already holds all twenty
            ' columns.
            BaseSchema = tblSchema
            'add this schema to the provider's schema collection
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_OfertaTurno", tblSchema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic query over this table. Reading Schema builds the schema if no instance has
    ''' been created yet, so this works even before any constructor has run.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' Serialized as an XML attribute. The getter reads the column as a plain Integer rather than
    ''' Integer? because the key column is declared not nullable.
    ''' </summary>
    <XmlAttribute("Pk_OfertaTurno")>
    Public Property Pk_OfertaTurno As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_OfertaTurno)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_OfertaTurno, value)
        End Set
    End Property

    <XmlAttribute("Fk_OfertaCurricular")>
    Public Property Fk_OfertaCurricular As Integer
        Get
            ' Reads the nullable column and returns 0 when it is null. A caller therefore cannot
            ' tell a null from a stored 0 without checking Fk_OfertaCurricularHasValue.
            Return GetColumnValue(Of Integer?)(Columns.Fk_OfertaCurricular).GetValueOrDefault
        End Get
        Set(value As Integer)
            ' The setter always stores the given integer, so assigning here turns a null column
            ' into a non-null one. Setting Fk_OfertaCurricularHasValue to False is the way to
            ' store null.
            SetColumnValue(Columns.Fk_OfertaCurricular, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization, so only the defaulted value travels in XML. A null column
    ''' therefore serializes as 0, and deserializing it writes a stored 0.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_OfertaCurricularHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Fk_OfertaCurricular) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaCurricular)
            ' Setting False stores null whatever the current value is.
            If Not value Then
                SetColumnValue(Columns.Fk_OfertaCurricular, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Fk_OfertaCurricular, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Numero")>
    Public Property Numero As Integer
        Get
            ' Follows the same pattern as Fk_OfertaCurricular: a null Numero reads as 0, and
            ' NumeroHasValue tells the two cases apart.
            Return GetColumnValue(Of Integer?)(Columns.Numero).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Numero, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property NumeroHasValue As Boolean
        Get
            ' True when the Numero column holds any value, including 0. False only for null.
            Return CBool(GetColumnValue(Of Integer?)(Columns.Numero) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Numero)
            If Not value Then
                SetColumnValue(Columns.Numero, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Numero, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900, not DateTime.MinValue. The same date is
            ' written by CreatedOnHasValue when it is set to True on a null column.
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property CreatedOnHasValue As Boolean
        Get
            ' This is the only way to detect a null creation date, because the CreatedOn getter
            ' never returns an empty value.
            Return CBool(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And oItem Is Nothing Then
                ' Giving a null date a value writes the 1900-01-01 that the getter already
                ' reported. Reading CreatedOn before and after this call yields the same DateTime,
                ' while CreatedOnHasValue flips from False to True.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A String can itself be Nothing, so this column has no companion HasValue property. The
    ''' getter hands back whatever GetColumnValue returns.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' Uses the same 1900-01-01 fallback as CreatedOn, so the two dates compare
            ' consistently when both are null.
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                ' Storing null here leaves ModifiedOn reading as 1900-01-01 through its getter.
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like CreatedBy, this is a plain string column of up to 50 characters in the schema, with no
    ''' HasValue pair.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("NumeroInicialSumario")>
    Public Property NumeroInicialSumario As Integer
        Get
            ' A null NumeroInicialSumario reads as 0.
            Return GetColumnValue(Of Integer?)(Columns.NumeroInicialSumario).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.NumeroInicialSumario, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property NumeroInicialSumarioHasValue As Boolean
        Get
            ' Distinguishes a stored 0 from an unset value for NumeroInicialSumario.
            Return CBool(GetColumnValue(Of Integer?)(Columns.NumeroInicialSumario) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroInicialSumario)
            If Not value Then
                SetColumnValue(Columns.NumeroInicialSumario, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.NumeroInicialSumario, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Previstas1P")>
    Public Property Previstas1P As Integer
        Get
            ' The Previstas integer properties for the 1P, 2P and 3P columns all follow this
            ' shape: null reads as 0, and the matching HasValue property stores or detects null.
            Return GetColumnValue(Of Integer?)(Columns.Previstas1P).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Previstas1P, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Previstas1PHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Previstas1P) IsNot Nothing)
        End Get
        Set(value As Boolean)
            ' The current value is read first so that setting True leaves an existing number
            ' untouched and only fills a null with 0.
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Previstas1P)
            If Not value Then
                SetColumnValue(Columns.Previstas1P, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Previstas1P, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Previstas2P")>
    Public Property Previstas2P As Integer
        Get
            ' Reads Previstas2P, returning 0 when it is null.
            Return GetColumnValue(Of Integer?)(Columns.Previstas2P).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Previstas2P, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Previstas2PHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Previstas2P) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Previstas2P)
            If Not value Then
                SetColumnValue(Columns.Previstas2P, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Previstas2P, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Previstas3P")>
    Public Property Previstas3P As Integer
        Get
            ' Reads Previstas3P, returning 0 when it is null.
            Return GetColumnValue(Of Integer?)(Columns.Previstas3P).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Previstas3P, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Previstas3PHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Previstas3P) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Previstas3P)
            If Not value Then
                SetColumnValue(Columns.Previstas3P, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Previstas3P, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Previstas1PBloqueadas")>
    Public Property Previstas1PBloqueadas As Boolean
        Get
            ' Null reads as False. A True result means the stored value is True, while a False
            ' result can mean either False or null, which Previstas1PBloqueadasHasValue separates.
            Return GetColumnValue(Of Boolean?)(Columns.Previstas1PBloqueadas).GetValueOrDefault
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Previstas1PBloqueadas, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Previstas1PBloqueadasHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Boolean?)(Columns.Previstas1PBloqueadas) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Boolean? = GetColumnValue(Of Boolean?)(Columns.Previstas1PBloqueadas)
            If Not value Then
                SetColumnValue(Columns.Previstas1PBloqueadas, Nothing)
            ElseIf value And oItem Is Nothing Then
                ' For boolean columns the value filled in on a null is False, which matches what
                ' the getter already reported for null, so only the HasValue state changes.
                SetColumnValue(Columns.Previstas1PBloqueadas, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("Previstas2PBloqueadas")>
    Public Property Previstas2PBloqueadas As Boolean
        Get
            ' Reads the 2P blocked flag, with null reported as False.
            Return GetColumnValue(Of Boolean?)(Columns.Previstas2PBloqueadas).GetValueOrDefault
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Previstas2PBloqueadas, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Previstas2PBloqueadasHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Boolean?)(Columns.Previstas2PBloqueadas) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Boolean? = GetColumnValue(Of Boolean?)(Columns.Previstas2PBloqueadas)
            If Not value Then
                SetColumnValue(Columns.Previstas2PBloqueadas, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Previstas2PBloqueadas, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("Previstas3PBloqueadas")>
    Public Property Previstas3PBloqueadas As Boolean
        Get
            ' Reads the 3P blocked flag, with null reported as False.
            Return GetColumnValue(Of Boolean?)(Columns.Previstas3PBloqueadas).GetValueOrDefault
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Previstas3PBloqueadas, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Previstas3PBloqueadasHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Boolean?)(Columns.Previstas3PBloqueadas) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Boolean? = GetColumnValue(Of Boolean?)(Columns.Previstas3PBloqueadas)
            If Not value Then
                SetColumnValue(Columns.Previstas3PBloqueadas, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Previstas3PBloqueadas, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("Intercalares1P")>
    Public Property Intercalares1P As Integer
        Get
            ' The Intercalares integer properties repeat the Previstas pattern for their own three
            ' columns: null reads as 0.
            Return GetColumnValue(Of Integer?)(Columns.Intercalares1P).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Intercalares1P, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Intercalares1PHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Intercalares1P) IsNot Nothing)
        End Get
        Set(value As Boolean)
            ' Setting True on a column that already holds a number keeps that number, and setting
            ' False always stores null.
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Intercalares1P)
            If Not value Then
                SetColumnValue(Columns.Intercalares1P, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Intercalares1P, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Intercalares2P")>
    Public Property Intercalares2P As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Intercalares2P).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Intercalares2P, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Intercalares2PHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Intercalares2P) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Intercalares2P)
            If Not value Then
                SetColumnValue(Columns.Intercalares2P, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Intercalares2P, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Intercalares3P")>
    Public Property Intercalares3P As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Intercalares3P).GetValueOrDefault
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Intercalares3P, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Intercalares3PHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Integer?)(Columns.Intercalares3P) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Integer? = GetColumnValue(Of Integer?)(Columns.Intercalares3P)
            If Not value Then
                SetColumnValue(Columns.Intercalares3P, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Intercalares3P, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Intercalares1PBloqueadas")>
    Public Property Intercalares1PBloqueadas As Boolean
        Get
            ' Reads the 1P blocked flag for the Intercalares group, with null reported as False.
            Return GetColumnValue(Of Boolean?)(Columns.Intercalares1PBloqueadas).GetValueOrDefault
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Intercalares1PBloqueadas, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Intercalares1PBloqueadasHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Boolean?)(Columns.Intercalares1PBloqueadas) IsNot Nothing)
        End Get
        Set(value As Boolean)
            ' Clearing writes null, and setting True on a null writes False. An existing True or
            ' False is never overwritten by this setter when the value is True.
            Dim oItem As Boolean? = GetColumnValue(Of Boolean?)(Columns.Intercalares1PBloqueadas)
            If Not value Then
                SetColumnValue(Columns.Intercalares1PBloqueadas, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Intercalares1PBloqueadas, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("Intercalares2PBloqueadas")>
    Public Property Intercalares2PBloqueadas As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.Intercalares2PBloqueadas).GetValueOrDefault
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Intercalares2PBloqueadas, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Intercalares2PBloqueadasHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Boolean?)(Columns.Intercalares2PBloqueadas) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Boolean? = GetColumnValue(Of Boolean?)(Columns.Intercalares2PBloqueadas)
            If Not value Then
                SetColumnValue(Columns.Intercalares2PBloqueadas, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Intercalares2PBloqueadas, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("Intercalares3PBloqueadas")>
    Public Property Intercalares3PBloqueadas As Boolean
        Get
            ' Reads the last column, at index 19, with null reported as False.
            Return GetColumnValue(Of Boolean?)(Columns.Intercalares3PBloqueadas).GetValueOrDefault
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Intercalares3PBloqueadas, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Intercalares3PBloqueadasHasValue As Boolean
        Get
            Return CBool(GetColumnValue(Of Boolean?)(Columns.Intercalares3PBloqueadas) IsNot Nothing)
        End Get
        Set(value As Boolean)
            Dim oItem As Boolean? = GetColumnValue(Of Boolean?)(Columns.Intercalares3PBloqueadas)
            If Not value Then
                SetColumnValue(Columns.Intercalares3PBloqueadas, Nothing)
            ElseIf value And oItem Is Nothing Then
                SetColumnValue(Columns.Intercalares3PBloqueadas, False)
            End If
        End Set
    End Property
    
#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Creates and saves a new row from one argument per column, in the shape an ObjectDataSource
    ''' insert method takes. The key is not a parameter because the database generates it. Each
    ''' typed setter stores its argument, so no column is left null: a caller passing 0 or False
    ''' gets 0 or False in the row.
    ''' </summary>
    Public Shared Sub Insert(varFk_OfertaCurricular As Integer, _
varNumero As Integer, _
varCreatedOn As DateTime, _
varCreatedBy As String, _
varModifiedOn As DateTime, _
varModifiedBy As String, _
varNumeroInicialSumario As Integer, _
varPrevistas1P As Integer, _
varPrevistas2P As Integer, _
varPrevistas3P As Integer, _
varPrevistas1PBloqueadas As Boolean, _
varPrevistas2PBloqueadas As Boolean, _
varPrevistas3PBloqueadas As Boolean, _
varIntercalares1P As Integer, _
varIntercalares2P As Integer, _
varIntercalares3P As Integer, _
varIntercalares1PBloqueadas As Boolean, _
varIntercalares2PBloqueadas As Boolean, _
varIntercalares3PBloqueadas As Boolean)
        ' The parameterless constructor marks the instance new, which makes the Save at the end an
        ' insert.
        Dim item As New OfertaTurno()
        
        item.Fk_OfertaCurricular = varFk_OfertaCurricular
        
        item.Numero = varNumero
        
        ' CreatedOn and ModifiedOn are plain DateTime parameters, so a caller cannot ask for null
        ' here. The value given is written as it is.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.NumeroInicialSumario = varNumeroInicialSumario
        
        item.Previstas1P = varPrevistas1P
        
        item.Previstas2P = varPrevistas2P
        
        item.Previstas3P = varPrevistas3P
        
        item.Previstas1PBloqueadas = varPrevistas1PBloqueadas
        
        item.Previstas2PBloqueadas = varPrevistas2PBloqueadas
        
        item.Previstas3PBloqueadas = varPrevistas3PBloqueadas
        
        item.Intercalares1P = varIntercalares1P
        
        item.Intercalares2P = varIntercalares2P
        
        item.Intercalares3P = varIntercalares3P
        
        item.Intercalares1PBloqueadas = varIntercalares1PBloqueadas
        
        item.Intercalares2PBloqueadas = varIntercalares2PBloqueadas
        
        item.Intercalares3PBloqueadas = varIntercalares3PBloqueadas
        
	
        ' Inside a web request the signed-in user's name is passed to Save. Outside one, the name
        ' of the current thread principal is used instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row identified by varPk_OfertaTurno with the given values without loading it
    ''' first. Every column, including CreatedOn and CreatedBy, takes the argument value, so a
    ''' caller who wants to keep a stored value must pass it back in.
    ''' </summary>
    Public Shared Sub Update(varPk_OfertaTurno As Integer,varFk_OfertaCurricular As Integer, _
varNumero As Integer, _
varCreatedOn As DateTime, _
varCreatedBy As String, _
varModifiedOn As DateTime, _
varModifiedBy As String, _
varNumeroInicialSumario As Integer, _
varPrevistas1P As Integer, _
varPrevistas2P As Integer, _
varPrevistas3P As Integer, _
varPrevistas1PBloqueadas As Boolean, _
varPrevistas2PBloqueadas As Boolean, _
varPrevistas3PBloqueadas As Boolean, _
varIntercalares1P As Integer, _
varIntercalares2P As Integer, _
varIntercalares3P As Integer, _
varIntercalares1PBloqueadas As Boolean, _
varIntercalares2PBloqueadas As Boolean, _
varIntercalares3PBloqueadas As Boolean)
        Dim item As New OfertaTurno()
        
            ' The key set here identifies which existing row the later Save writes to.
            item.Pk_OfertaTurno = varPk_OfertaTurno
        
        item.Fk_OfertaCurricular = varFk_OfertaCurricular
        
        item.Numero = varNumero
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.NumeroInicialSumario = varNumeroInicialSumario
        
        item.Previstas1P = varPrevistas1P
        
        item.Previstas2P = varPrevistas2P
        
        item.Previstas3P = varPrevistas3P
        
        item.Previstas1PBloqueadas = varPrevistas1PBloqueadas
        
        item.Previstas2PBloqueadas = varPrevistas2PBloqueadas
        
        item.Previstas3PBloqueadas = varPrevistas3PBloqueadas
        
        item.Intercalares1P = varIntercalares1P
        
        item.Intercalares2P = varIntercalares2P
        
        item.Intercalares3P = varIntercalares3P
        
        item.Intercalares1PBloqueadas = varIntercalares1PBloqueadas
        
        item.Intercalares2PBloqueadas = varIntercalares2PBloqueadas
        
        item.Intercalares3PBloqueadas = varIntercalares3PBloqueadas
        
        ' New() marked the instance as new, and clearing IsNew is what turns the following Save
        ' into an update of the keyed row. Without this line, Save would treat the instance as a
        ' new row.
        item.IsNew = false

        ' Chooses the user name the same way Insert does: the web user when a request is present,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column property returns the schema column at a fixed position matching the order
    ''' of adds in GetTableSchema. Reading any of them triggers schema creation through Schema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_OfertaTurnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_OfertaCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
        Get
            ' Index 2, because Numero is the third column added.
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

    Public Shared ReadOnly Property NumeroInicialSumarioColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is NumeroInicialSumario, the first column after the four audit columns at
            ' indices 3 to 6.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Previstas1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Previstas2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Previstas3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Previstas1PBloqueadasColumn() As TableSchema.TableColumn
        Get
            ' Index 11 starts the Previstas blocked flags, which follow the three Previstas
            ' integers at 8 to 10.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Previstas2PBloqueadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Previstas3PBloqueadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Intercalares1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Intercalares2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Intercalares3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property Intercalares1PBloqueadasColumn() As TableSchema.TableColumn
        Get
            ' Intercalares1PBloqueadas is the eighteenth column added, hence index 17.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Intercalares2PBloqueadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Intercalares3PBloqueadasColumn() As TableSchema.TableColumn
        Get
            ' Index 19 is the last column. A column appended in GetTableSchema would take index 20
            ' and would need its own accessor here.
            Return Schema.Columns(19)
        End Get
    End Property

#End Region
	
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as strings, used as keys by every property getter and setter and
    ''' available to callers of the column-value constructor. Each value must be spelled exactly as
    ''' the matching ColumnName in GetTableSchema.
    ''' </summary>
    Public Structure Columns
    
        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance member variable, and
        ''' every other member here is Shared, so this field meets that requirement.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' The member name uses Pk_, while its value keeps the schema spelling PK_OfertaTurno.
        ''' Lookups use the value, so only the value has to match the schema.
        ''' </summary>
        Public Shared Pk_OfertaTurno As String = "PK_OfertaTurno"
        
        ''' <summary>
        ''' The value keeps the FK_ capitals used in the schema, even though the property is named
        ''' Fk_OfertaCurricular.
        ''' </summary>
        Public Shared Fk_OfertaCurricular As String = "FK_OfertaCurricular"
        
        Public Shared Numero As String = "Numero"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        Public Shared NumeroInicialSumario As String = "NumeroInicialSumario"
        
        Public Shared Previstas1P As String = "Previstas1P"
        
        Public Shared Previstas2P As String = "Previstas2P"
        
        Public Shared Previstas3P As String = "Previstas3P"
        
        ''' <summary>
        ''' The six Bloqueadas names must stay paired with boolean columns, because their properties
        ''' read them as Boolean?.
        ''' </summary>
        Public Shared Previstas1PBloqueadas As String = "Previstas1PBloqueadas"
        
        Public Shared Previstas2PBloqueadas As String = "Previstas2PBloqueadas"
        
        Public Shared Previstas3PBloqueadas As String = "Previstas3PBloqueadas"
        
        Public Shared Intercalares1P As String = "Intercalares1P"
        
        Public Shared Intercalares2P As String = "Intercalares2P"
        
        Public Shared Intercalares3P As String = "Intercalares3P"
        
        Public Shared Intercalares1PBloqueadas As String = "Intercalares1PBloqueadas"
        
        Public Shared Intercalares2PBloqueadas As String = "Intercalares2PBloqueadas"
        
        Public Shared Intercalares3PBloqueadas As String = "Intercalares3PBloqueadas"
        
    End Structure
#End Region
End Class
End Namespace
