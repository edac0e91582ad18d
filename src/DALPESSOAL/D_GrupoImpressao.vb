' Maps one row of the dbo.D_GrupoImpressao table onto a SubSonic ActiveRecord with a key, report
' code, group name, record text and created/modified/deleted audit pairs. The first constructor or
' Schema access builds the table description once, stores it as the shared base schema and
' registers it with the SubSonicProviderInovarPessoal provider. Each typed property then reads and
' writes values by the column names held in the Columns structure. Empty date columns read back as
' 1 January 1900, with a HasValue flag to tell the two apart, and Insert and Update fill a fresh
' instance and save it under the current user's name.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.DataService
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the D_GrupoImpressao table.
''' </summary>
<Serializable()> _
Public Class D_GrupoImpressao
    Inherits ActiveRecord(Of D_GrupoImpressao)
    
#Region " .ctors and Default Settings "
    
    ''' <summary>
    ''' Creates a blank record in a fixed order: the schema first, because the defaults and the
    ''' new-record flag both work on its column list, then the defaults, then MarkNew so that a
    ''' later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Works like the parameterless constructor, but the default step runs only when
    ''' useDatabaseDefaults is True, and then through ForceDefaults instead of SetDefaults; with
    ''' False no default step runs at all.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

	
	''' <summary>
	''' Gives the constructors one shared defaults call.
	''' </summary>
	Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row whose primary key equals keyID; defaults are set before the load so
    ''' that loaded values replace them, and no MarkNew is called, so the record is not flagged as
    ''' new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by any column, for example New D_GrupoImpressao(Columns.CodigoReport, value); taking
    ''' the name from Columns keeps it matching the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
#End Region

#Region " Schema and Query Accessor  "
    ''' <summary>
    ''' Each constructor calls this first; it only delegates to GetTableSchema, which does nothing
    ''' once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
    ''' <summary>
    ''' The schema is built lazily here, so static members such as CreateQuery and the typed column
    ''' properties work before any instance exists.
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
    ''' The column order set here fixes the indexes that the Typed Columns properties use, so a
    ''' column added in the middle shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim tbl As TableSchema.Table = New TableSchema.Table("D_GrupoImpressao", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"
            'columns
            
            Dim colvarPkGrupoImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Identity key: Int32, generated by the database and not nullable, so Insert never
            ' sets it and Update supplies it to pick the row.
            colvarPkGrupoImpressao.ColumnName = "PK_GrupoImpressao"
            colvarPkGrupoImpressao.DataType = DbType.Int32
            colvarPkGrupoImpressao.MaxLength = 0
            colvarPkGrupoImpressao.AutoIncrement = True
            colvarPkGrupoImpressao.IsNullable = False
            colvarPkGrupoImpressao.IsPrimaryKey = True
            colvarPkGrupoImpressao.IsForeignKey = False
            colvarPkGrupoImpressao.IsReadOnly = False
            tbl.Columns.Add(colvarPkGrupoImpressao)
            
            ' From here on every column is nullable; string columns are non-Unicode AnsiString
            ' with the lengths given, and MaxLength 0 appears only on the key and the date
            ' columns.
            Dim colvarCodigoReport As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCodigoReport.ColumnName = "CodigoReport"
            colvarCodigoReport.DataType = DbType.AnsiString
            colvarCodigoReport.MaxLength = 50
            colvarCodigoReport.AutoIncrement = False
            colvarCodigoReport.IsNullable = True
            colvarCodigoReport.IsPrimaryKey = False
            colvarCodigoReport.IsForeignKey = False
            colvarCodigoReport.IsReadOnly = False
            tbl.Columns.Add(colvarCodigoReport)
            
            Dim colvarNomeGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNomeGrupo.ColumnName = "NomeGrupo"
            colvarNomeGrupo.DataType = DbType.AnsiString
            colvarNomeGrupo.MaxLength = 100
            colvarNomeGrupo.AutoIncrement = False
            colvarNomeGrupo.IsNullable = True
            colvarNomeGrupo.IsPrimaryKey = False
            colvarNomeGrupo.IsForeignKey = False
            colvarNomeGrupo.IsReadOnly = False
            tbl.Columns.Add(colvarNomeGrupo)
            
            Dim colvarRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarRegisto.ColumnName = "Registo"
            colvarRegisto.DataType = DbType.AnsiString
            colvarRegisto.MaxLength = 1000
            colvarRegisto.AutoIncrement = False
            colvarRegisto.IsNullable = True
            colvarRegisto.IsPrimaryKey = False
            colvarRegisto.IsForeignKey = False
            colvarRegisto.IsReadOnly = False
            tbl.Columns.Add(colvarRegisto)
            
            ' The audit columns come in On/By pairs for creation, modification and deletion: a
            ' DateTime for when and a 250-character string for who.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tbl.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tbl.Columns.Add(colvarDeletedBy)
            
            ' Schema checks BaseSchema for Nothing, so once it is set here the property stops
            ' calling back into the build.
            BaseSchema = tbl
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("D_GrupoImpressao",tbl)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a query over this table; reading Schema builds the table description first if it
    ''' does not exist yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region

#Region " Props "
  
    ''' <summary>
    ''' The property name differs in case from the column name PK_GrupoImpressao; the lookup goes
    ''' through Columns.Pk_GrupoImpressao, which holds the real column name.
    ''' </summary>
    <XmlAttribute("Pk_GrupoImpressao")> _
    Public Property Pk_GrupoImpressao As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_GrupoImpressao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_GrupoImpressao, value)
        End Set
    End Property

    <XmlAttribute("CodigoReport")> _
    Public Property CodigoReport As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoReport)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoReport, value)
        End Set
    End Property

    <XmlAttribute("NomeGrupo")> _
    Public Property NomeGrupo As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeGrupo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeGrupo, value)
        End Set
    End Property

    <XmlAttribute("Registo")> _
    Public Property Registo As String
        Get
            Return GetColumnValue(Of String)(Columns.Registo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Registo, value)
        End Set
    End Property

    ''' <summary>
    ''' Because null reads as 1900-01-01, a stored 1900-01-01 and an empty column look the same
    ''' through this property; CreatedOnHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            ' If the column value is Nothing/null (no value in the database),
            ' set the return value to a default value of 1/1/1900
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.CreatedOn))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Left out of XML. The getter is True only when the column holds a value. Setting False clears
    ''' it to null; setting True fills an empty column with 1900-01-01 and leaves an existing date
    ''' unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim colValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And colValue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads null the same way as CreatedOn; ModifiedOnHasValue separates an empty column from a
    ''' stored 1900-01-01.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            ' If the column value is Nothing/null (no value in the database),
            ' set the return value to a default value of 1/1/1900
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.ModifiedOn))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as CreatedOnHasValue: False clears the column, True fills only an empty one with
    ''' 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim colValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And colValue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads null the same way as CreatedOn; DeletedOnHasValue separates an empty column from a
    ''' stored 1900-01-01.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            ' If the column value is Nothing/null (no value in the database),
            ' set the return value to a default value of 1/1/1900
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.DeletedOn))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as CreatedOnHasValue: False clears the column, True fills only an empty one with
    ''' 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim colValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)

            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And colValue Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
  
#End Region

#Region " ObjectDataSource support "

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodigoReport As String, ByVal varNomeGrupo As String, ByVal varRegisto As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts and the key is left to
        ' the database. The date parameters are non-nullable DateTime, so this path writes all
        ' three date columns with the passed values and never leaves them null.
        Dim item As D_GrupoImpressao = New D_GrupoImpressao()
        item.CodigoReport = varCodigoReport
        item.NomeGrupo = varNomeGrupo
        item.Registo = varRegisto
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The user name given to Save comes from the web request identity when there is an ASP.NET
        ' request, otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_GrupoImpressao As Integer, ByVal varCodigoReport As String, ByVal varNomeGrupo As String, ByVal varRegisto As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The record is built from the arguments without being loaded first, so every column,
        ' audit fields included, is overwritten with what the caller passes.
        Dim item As D_GrupoImpressao = New D_GrupoImpressao()
        item.Pk_GrupoImpressao = varPk_GrupoImpressao
        item.CodigoReport = varCodigoReport
        item.NomeGrupo = varNomeGrupo
        item.Registo = varRegisto
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Clears the new flag the constructor set, so Save updates the row with this key instead
        ' of inserting another one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region


#Region " Typed Columns "


    ''' <summary>
    ''' Each typed column returns the schema entry at a fixed index, 0 to 9, in the order
    ''' GetTableSchema adds them.
    ''' </summary>
    Public Shared ReadOnly Property Pk_GrupoImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoReportColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NomeGrupoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as shared strings for GetColumnValue, SetColumnValue and LoadByParam.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance field, and this member fills
        ''' that role.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_GrupoImpressao As String = "PK_GrupoImpressao"
        Public Shared CodigoReport As String = "CodigoReport"
        Public Shared NomeGrupo As String = "NomeGrupo"
        Public Shared Registo As String = "Registo"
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
