' Maps one row of the dbo table P_LinhaMatriculaModuloProfissionalizante onto a SubSonic
' ActiveRecord. The table schema is built once and kept in the shared BaseSchema, and every
' constructor calls SetSQLProps first so that the column metadata exists before defaults are
' applied or a row is loaded. The typed properties read and write through GetColumnValue and
' SetColumnValue, keyed by the names in the Columns structure. Database nulls come back as 0 or
' 1900-01-01, and each nullable column has a HasValue companion that tells a real null apart from
' that fallback. Shared Insert and Update build a record from plain arguments and save it under
' the current web or thread user name. The ...Column accessors fetch schema columns by position,
' so they depend on the order in which GetTableSchema adds them.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Controller class for P_LinhaMatriculaModuloProfissionalizante
''' </summary>
<System.Serializable()> _
Public Class LinhaMatriculaModuloProfissionalizante
	Inherits ActiveRecord(Of LinhaMatriculaModuloProfissionalizante)
#Region "Constructors"

    ''' <summary>
    ''' Builds a new, unsaved record with defaults from SetDefaults. MarkNew makes a later Save
    ''' insert a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all because InitSetDefaults is
    ''' skipped, so columns stay unset until they are assigned. When it is True, ForceDefaults is
    ''' used in place of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' The constructors that set defaults apply SetDefaults through this method.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied before LoadByKey, and unlike the
    ''' parameterless constructors this one never calls MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching any column to a value. columnName is expected to be one of the names in
    ''' the Columns structure, which match the schema's ColumnName values.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Each constructor calls this before touching column values. Once IsSchemaInitialized is true,
    ''' GetTableSchema does nothing, so repeated calls only cost the check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"


	''' <summary>
	''' Shared entry point to the table definition. If BaseSchema is still Nothing, the schema is
	''' built here, so shared members such as CreateQuery and the ...Column accessors work even
	''' before any instance has been constructed.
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
        ' Guard so that the columns are built and the schema is registered with the provider only
        ' when IsSchemaInitialized is false.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("P_LinhaMatriculaModuloProfissionalizante", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The column collection starts empty. The order of the Add calls below fixes the
            ' positions the ...Column accessors use: the primary key is 0,
            ' FK_MatrizModuloProfissionalizante is 1, and so on up to DeletedBy at 10.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_LinhaMatriculaModuloProfissionalizante As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The primary key is a non-nullable Int32 marked AutoIncrement, so its value comes
            ' from the database on insert and is not supplied by Insert.
            colvarPk_LinhaMatriculaModuloProfissionalizante.ColumnName = "PK_LinhaMatriculaModuloProfissionalizante"
            colvarPk_LinhaMatriculaModuloProfissionalizante.DataType = DbType.Int32
            colvarPk_LinhaMatriculaModuloProfissionalizante.MaxLength = 0
            colvarPk_LinhaMatriculaModuloProfissionalizante.AutoIncrement = True
            colvarPk_LinhaMatriculaModuloProfissionalizante.IsNullable = False
            colvarPk_LinhaMatriculaModuloProfissionalizante.IsPrimaryKey = True
            colvarPk_LinhaMatriculaModuloProfissionalizante.IsForeignKey = False
            colvarPk_LinhaMatriculaModuloProfissionalizante.IsReadOnly = False
            schema.Columns.Add(colvarPk_LinhaMatriculaModuloProfissionalizante)

            ' Despite the FK_ prefix, IsForeignKey is False for this column and for
            ' FK_LinhaMatricula and FK_Situacao, so the schema records no relation to another
            ' table. All three are nullable Int32 columns.
            Dim colvarFk_MatrizModuloProfissionalizante As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_MatrizModuloProfissionalizante.ColumnName = "FK_MatrizModuloProfissionalizante"
            colvarFk_MatrizModuloProfissionalizante.DataType = DbType.Int32
            colvarFk_MatrizModuloProfissionalizante.MaxLength = 0
            colvarFk_MatrizModuloProfissionalizante.AutoIncrement = False
            colvarFk_MatrizModuloProfissionalizante.IsNullable = True
            colvarFk_MatrizModuloProfissionalizante.IsPrimaryKey = False
            colvarFk_MatrizModuloProfissionalizante.IsForeignKey = False
            colvarFk_MatrizModuloProfissionalizante.IsReadOnly = False
            schema.Columns.Add(colvarFk_MatrizModuloProfissionalizante)

            Dim colvarFk_LinhaMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_LinhaMatricula.ColumnName = "FK_LinhaMatricula"
            colvarFk_LinhaMatricula.DataType = DbType.Int32
            colvarFk_LinhaMatricula.MaxLength = 0
            colvarFk_LinhaMatricula.AutoIncrement = False
            colvarFk_LinhaMatricula.IsNullable = True
            colvarFk_LinhaMatricula.IsPrimaryKey = False
            colvarFk_LinhaMatricula.IsForeignKey = False
            colvarFk_LinhaMatricula.IsReadOnly = False
            schema.Columns.Add(colvarFk_LinhaMatricula)

            Dim colvarFk_Situacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Situacao.ColumnName = "FK_Situacao"
            colvarFk_Situacao.DataType = DbType.Int32
            colvarFk_Situacao.MaxLength = 0
            colvarFk_Situacao.AutoIncrement = False
            colvarFk_Situacao.IsNullable = True
            colvarFk_Situacao.IsPrimaryKey = False
            colvarFk_Situacao.IsForeignKey = False
            colvarFk_Situacao.IsReadOnly = False
            schema.Columns.Add(colvarFk_Situacao)

            ' DataSituacao and the CreatedOn, ModifiedOn and DeletedOn columns below are nullable
            ' DateTime columns. MaxLength stays 0 for non-text types.
            Dim colvarDataSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataSituacao.ColumnName = "DataSituacao"
            colvarDataSituacao.DataType = DbType.DateTime
            colvarDataSituacao.MaxLength = 0
            colvarDataSituacao.AutoIncrement = False
            colvarDataSituacao.IsNullable = True
            colvarDataSituacao.IsPrimaryKey = False
            colvarDataSituacao.IsForeignKey = False
            colvarDataSituacao.IsReadOnly = False
            schema.Columns.Add(colvarDataSituacao)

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

            ' The user-name audit columns (CreatedBy, ModifiedBy, DeletedBy) are nullable
            ' AnsiString columns limited to 250 characters.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' The finished schema becomes the shared BaseSchema first and is then registered with
            ' the SubSonicProviderEnsinoBasico provider under the table name, so queries that
            ' refer to the table by name can resolve its columns.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_LinhaMatriculaModuloProfissionalizante", schema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic query over this table. It goes through Schema, so it also triggers the
    ''' schema build if no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The key is read as a plain Integer rather than Integer?, because the column is declared not
    ''' nullable.
    ''' </summary>
    <XmlAttribute("Pk_LinhaMatriculaModuloProfissionalizante")> _
    Public Property Pk_LinhaMatriculaModuloProfissionalizante() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaModuloProfissionalizante)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LinhaMatriculaModuloProfissionalizante, value)
        End Set
    End Property

    <XmlAttribute("Fk_MatrizModuloProfissionalizante")> _
    Public Property Fk_MatrizModuloProfissionalizante() As Integer
        Get
            ' Reads the column as Integer? so that a database null yields 0 instead of failing. A
            ' result of 0 is therefore ambiguous between a stored zero and a null;
            ' Fk_MatrizModuloProfissionalizanteHasValue tells them apart.
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizModuloProfissionalizante)
            Return If(returnValue.HasValue, returnValue, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MatrizModuloProfissionalizante, value)
        End Set
    End Property


    ''' <summary>
    ''' Exposes whether the column is null and is kept out of XML. Setting False stores Nothing,
    ''' which is a null. Setting True on a null column stores 0, so afterwards HasValue is True and
    ''' the main getter returns 0. Setting True when a value is already present changes nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatrizModuloProfissionalizanteHasValue() As Boolean
        Get
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizModuloProfissionalizante)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizModuloProfissionalizante)
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizModuloProfissionalizante, Nothing)
            ElseIf value And Not returnValue.HasValue Then
                SetColumnValue(Columns.Fk_MatrizModuloProfissionalizante, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 mapping as Fk_MatrizModuloProfissionalizante, applied to FK_LinhaMatricula.
    ''' </summary>
    <XmlAttribute("Fk_LinhaMatricula")> _
    Public Property Fk_LinhaMatricula() As Integer
        Get
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatricula)
            Return If(returnValue.HasValue, returnValue, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_LinhaMatricula, value)
        End Set
    End Property


    ''' <summary>
    ''' Same rules as Fk_MatrizModuloProfissionalizanteHasValue: False writes null, and True writes
    ''' 0 only if the column is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_LinhaMatriculaHasValue() As Boolean
        Get
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatricula)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatricula)
            If Not value Then
                SetColumnValue(Columns.Fk_LinhaMatricula, Nothing)
            ElseIf value And Not returnValue.HasValue Then
                SetColumnValue(Columns.Fk_LinhaMatricula, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null FK_Situacao reads as 0; check Fk_SituacaoHasValue to know whether a value is really
    ''' stored.
    ''' </summary>
    <XmlAttribute("Fk_Situacao")> _
    Public Property Fk_Situacao() As Integer
        Get
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Situacao)
            Return If(returnValue.HasValue, returnValue, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Situacao, value)
        End Set
    End Property


    ''' <summary>
    ''' Setting False clears FK_Situacao to null. Setting True leaves an existing value alone and
    ''' fills a null with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_SituacaoHasValue() As Boolean
        Get
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Situacao)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Situacao)
            If Not value Then
                SetColumnValue(Columns.Fk_Situacao, Nothing)
            ElseIf value And Not returnValue.HasValue Then
                SetColumnValue(Columns.Fk_Situacao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataSituacao")> _
    Public Property DataSituacao() As DateTime
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSituacao)
            ' A null date comes back as 1900-01-01. Callers should test DataSituacaoHasValue
            ' rather than compare against that date, since a stored 1900-01-01 reads the same.
            Return If(returnValue.HasValue, returnValue, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSituacao, value)
        End Set
    End Property


    ''' <summary>
    ''' Setting True on a null DataSituacao stores 1900-01-01, the same value the getter uses as its
    ''' fallback, so the visible date does not change. Setting False writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataSituacaoHasValue() As Boolean
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSituacao)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSituacao)
            If Not value Then
                SetColumnValue(Columns.DataSituacao, Nothing)
            ElseIf value And Not returnValue.HasValue Then
                SetColumnValue(Columns.DataSituacao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 fallback for a null CreatedOn.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return If(returnValue.HasValue, returnValue, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' Follows the same null rules as DataSituacaoHasValue, for CreatedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not returnValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns pass through unchanged: a null reads as Nothing, so there is no HasValue
    ''' companion for them.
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
    ''' A null ModifiedOn reads as 1900-01-01; ModifiedOnHasValue tells a real null apart.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return If(returnValue.HasValue, returnValue, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' False clears ModifiedOn; True fills a null with 1900-01-01 and otherwise does nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not returnValue.HasValue Then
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

    ''' <summary>
    ''' A null DeletedOn reads as 1900-01-01, so test DeletedOnHasValue to see whether a deletion
    ''' date is set.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            Return If(returnValue.HasValue, returnValue, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' False clears DeletedOn to null; True fills a null with 1900-01-01 and leaves an existing
    ''' date as it is.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            Return If(returnValue.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not returnValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Foreign Keys"


#End Region


#Region "ObjectDataSource support"

    ''' <summary>
    ''' Shared insert for data-bound callers. Every FK and date argument is non-nullable, so this
    ''' path always writes a value into those columns and never a null. To store a null, use an
    ''' instance and the HasValue setters instead. The primary key is not taken as an argument
    ''' because the database generates it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_MatrizModuloProfissionalizante As Integer, ByVal varFk_LinhaMatricula As Integer, ByVal varFk_Situacao As Integer, ByVal varDataSituacao As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New LinhaMatriculaModuloProfissionalizante()

        item.Fk_MatrizModuloProfissionalizante = varFk_MatrizModuloProfissionalizante

        item.Fk_LinhaMatricula = varFk_LinhaMatricula

        item.Fk_Situacao = varFk_Situacao

        item.DataSituacao = varDataSituacao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' HttpContext.Current is Nothing outside an ASP.NET request. In that case the user name
        ' passed to Save comes from the thread's principal instead of the web user.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh record without loading the existing row, so every listed column is written
    ''' from the arguments. The row to change is chosen by
    ''' varPk_LinhaMatriculaModuloProfissionalizante.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LinhaMatriculaModuloProfissionalizante As Integer, ByVal varFk_MatrizModuloProfissionalizante As Integer, ByVal varFk_LinhaMatricula As Integer, ByVal varFk_Situacao As Integer, ByVal varDataSituacao As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New LinhaMatriculaModuloProfissionalizante()

        item.Pk_LinhaMatriculaModuloProfissionalizante = varPk_LinhaMatriculaModuloProfissionalizante

        item.Fk_MatrizModuloProfissionalizante = varFk_MatrizModuloProfissionalizante

        item.Fk_LinhaMatricula = varFk_LinhaMatricula

        item.Fk_Situacao = varFk_Situacao

        item.DataSituacao = varDataSituacao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' New() called MarkNew, so without this line Save would try an insert. With IsNew set to
        ' False, the record is saved as an update of the row with the given key.
        item.IsNew = False

        ' The user name for Save is picked as in Insert: the web user when there is a request,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each of these accessors returns a schema column by index, so the index must match the Add
    ''' order in GetTableSchema. For example, 0 is PK_LinhaMatriculaModuloProfissionalizante.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaMatriculaModuloProfissionalizanteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is the second column added, FK_MatrizModuloProfissionalizante.
    ''' </summary>
    Public Shared ReadOnly Property Fk_MatrizModuloProfissionalizanteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_LinhaMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataSituacaoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is DeletedBy, the last of the 11 columns added.
            Return Schema.Columns(10)
        End Get
    End Property



#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names used as keys by the property getters and setters. They are shared fields, so
    ''' reading them needs no instance of the structure.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' Each value repeats the ColumnName given in GetTableSchema, including the uppercase PK_
        ''' and FK_ prefixes.
        ''' </summary>
        Public Shared Pk_LinhaMatriculaModuloProfissionalizante As String = "PK_LinhaMatriculaModuloProfissionalizante"
        Public Shared Fk_MatrizModuloProfissionalizante As String = "FK_MatrizModuloProfissionalizante"
        Public Shared Fk_LinhaMatricula As String = "FK_LinhaMatricula"
        Public Shared Fk_Situacao As String = "FK_Situacao"
        Public Shared DataSituacao As String = "DataSituacao"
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
