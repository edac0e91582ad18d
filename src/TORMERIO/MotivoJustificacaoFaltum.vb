' Maps rows of the dbo.D_MotivoJustificacaoFalta table, reached through the
' SubSonicProviderIdentificacao provider, to SubSonic ActiveRecord objects. One shared schema is
' built by GetTableSchema. Every constructor and the Schema property reach it through SetSQLProps,
' and it is registered with the provider so later queries can find it. Typed properties read and
' write column values by the names held in the Columns structure. Nullable boolean and date
' columns read as False or 1 January 1900 when null, and matching HasValue properties expose the
' real null state. Shared Insert and Update build a record from their arguments and save it under
' the current web or thread user name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace LorroTix.TORMERIO
''' <summary>
''' This is an ActiveRecord class which wraps the D_MotivoJustificacaoFalta table.
''' </summary>
<Serializable()>
Public Class MotivoJustificacaoFaltum
    Inherits ActiveRecord(Of MotivoJustificacaoFaltum)

#Region ".ctors and Default Settings"

#Region " Default Setting "

    ''' <summary>
    ''' Creates an unsaved record. The schema is ensured first so the column set is known, then
    ''' defaults are applied, and MarkNew flags the object so that Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults replaces the usual SetDefaults step. With
    ''' False, no defaults are applied at all before the record is marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single defaulting step shared by the parameterless, key and column constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
#End Region

#Region "Load Methods by Key"
    ''' <summary>
    ''' Loads an existing row by primary key value. The schema must exist before LoadByKey so the
    ''' key column is known. Defaults are applied before the load, which then fills the columns it
    ''' reads.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
#End Region

#Region "Load Methods by a set of properties"
    ''' <summary>
    ''' Loads a row by one column. columnName should be a schema column name, such as those held in
    ''' Columns.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Common entry point used by the constructors and by Schema, so every path ends up with the
    ''' shared schema built.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Shadows the base Schema so callers get this table's definition. The schema is built lazily
    ''' on the first access that finds BaseSchema still Nothing.
    ''' </summary>
    Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
        Get
            If (BaseSchema Is Nothing) Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list only while IsSchemaInitialized is False. Columns are added in a fixed
    ''' order that the typed column properties index by position, so inserting or reordering a
    ''' column here changes what those properties return.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_MotivoJustificacaoFalta", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMotivoJustificacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The database name begins with uppercase PK_ while the property is Pk_.
            ' Columns.Pk_MotivoJustificacaoFalta holds this uppercase spelling, so lookups use the
            ' database name.
            colvarPkMotivoJustificacaoFalta.ColumnName = "PK_MotivoJustificacaoFalta"
            colvarPkMotivoJustificacaoFalta.DataType = DbType.Int32
            colvarPkMotivoJustificacaoFalta.MaxLength = 0
            ' An auto-increment primary key. The database supplies the value on insert, which is
            ' why Insert never sets it.
            colvarPkMotivoJustificacaoFalta.AutoIncrement = True
            colvarPkMotivoJustificacaoFalta.IsNullable = False
            colvarPkMotivoJustificacaoFalta.IsPrimaryKey = True
            colvarPkMotivoJustificacaoFalta.IsForeignKey = False
            colvarPkMotivoJustificacaoFalta.IsReadOnly = False
            schema.Columns.Add(colvarPkMotivoJustificacaoFalta)

            Dim colvarMotivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMotivo.ColumnName = "Motivo"
            ' An ANSI string of up to 255 characters. The audit name columns below are limited to
            ' 250.
            colvarMotivo.DataType = DbType.AnsiString
            colvarMotivo.MaxLength = 255
            colvarMotivo.AutoIncrement = False
            colvarMotivo.IsNullable = True
            colvarMotivo.IsPrimaryKey = False
            colvarMotivo.IsForeignKey = False
            colvarMotivo.IsReadOnly = False
            schema.Columns.Add(colvarMotivo)

            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            ' A nullable boolean. The Activo property maps its null to False, and ActivoHasValue
            ' reports whether it is really set.
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schema.Columns.Add(colvarActivo)

            Dim colvarInovar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarInovar.ColumnName = "Inovar"
            colvarInovar.DataType = DbType.Boolean
            colvarInovar.MaxLength = 0
            colvarInovar.AutoIncrement = False
            colvarInovar.IsNullable = True
            colvarInovar.IsPrimaryKey = False
            colvarInovar.IsForeignKey = False
            colvarInovar.IsReadOnly = False
            schema.Columns.Add(colvarInovar)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' All three audit dates (created, modified and deleted) are nullable DateTime columns
            ' that read back as 1 January 1900 when null.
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

            ' BaseSchema is assigned before registration, so from now on Schema returns this table
            ' without rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_MotivoJustificacaoFalta", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' Get and set both go through the column name in Columns, so the same string links the schema,
    ''' the property and any parameter lookups.
    ''' </summary>
    <XmlAttribute("Pk_MotivoJustificacaoFalta")>
    Public Property Pk_MotivoJustificacaoFalta() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MotivoJustificacaoFalta)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_MotivoJustificacaoFalta, value)
        End Set
    End Property

    <XmlAttribute("Motivo")>
    Public Property Motivo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Motivo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Motivo, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns False for a null column, so a False result cannot distinguish a stored false from
    ''' null. Use ActivoHasValue for that. The setter always stores a concrete value, never null.
    ''' </summary>
    <XmlAttribute("Activo")>
    Public Property Activo() As Boolean
        Get
            Dim resultItem As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
            If resultItem.HasValue Then
                Return resultItem.Value
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property

    ''' <summary>
    ''' The setter changes the null state only. False clears the column to Nothing. True stores
    ''' False only when the column is null and leaves an existing value untouched. For example, a
    ''' null Activo set with True reads back as False, with HasValue True.
    ''' </summary>
    <XmlIgnore()>
    Public Property ActivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim resultItem As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
            If Not value Then
                SetColumnValue(Columns.Activo, Nothing)
            ElseIf value And Not resultItem.HasValue Then
                SetColumnValue(Columns.Activo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-False mapping as Activo. Check InovarHasValue to tell a stored false from null.
    ''' </summary>
    <XmlAttribute("Inovar")>
    Public Property Inovar() As Boolean
        Get
            Dim resultItem As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Inovar)
            If resultItem.HasValue Then
                Return resultItem.Value
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Inovar, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as ActivoHasValue. False writes null, and True on a null column writes False.
    ''' </summary>
    <XmlIgnore()>
    Public Property InovarHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Inovar).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim resultItem As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Inovar)
            If Not value Then
                SetColumnValue(Columns.Inovar, Nothing)
            ElseIf value And Not resultItem.HasValue Then
                SetColumnValue(Columns.Inovar, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns 1 January 1900 for a null column. That is also the value written when
    ''' CreatedOnHasValue is set True on a null column, so the two cannot be told apart by date
    ''' alone.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            Dim resultItem As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If resultItem.HasValue Then
                Return resultItem.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears CreatedOn to null. True fills a null column with 1 January 1900 and keeps any
    ''' existing date.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim resultItem As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not resultItem.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A plain string passthrough. Nothing is substituted when the column is null.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1 January 1900, the same placeholder as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            Dim resultItem As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If resultItem.HasValue Then
                Return resultItem.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears ModifiedOn to null. True fills only a null column, with 1 January 1900.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim resultItem As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not resultItem.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A string passthrough limited to 250 characters by the schema.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1 January 1900, so a record that was never deleted still returns a date here.
    ''' Check DeletedOnHasValue to see whether a real date is stored.
    ''' </summary>
    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn() As DateTime
        Get
            Dim resultItem As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If resultItem.HasValue Then
                Return resultItem.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears DeletedOn to null. True writes the 1900 placeholder only when the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()>
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim resultItem As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not resultItem.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A string passthrough, with the same 250-character limit as the other audit names.
    ''' </summary>
    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Methods"

#Region "Shared Insert"
    ''' <summary>
    ''' The boolean and date parameters are non-nullable and each is written through its typed
    ''' setter, so a row created here never has null in Activo, Inovar or the three dates. The key
    ''' is left to the database, and the new object is marked new, so Save inserts.
    ''' </summary>
    Public Shared Sub Insert(varMotivo As String, varActivo As Boolean, varInovar As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New MotivoJustificacaoFaltum()

        item.Motivo = varMotivo
        item.Activo = varActivo
        item.Inovar = varInovar
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Outside a web request there is no HttpContext, so the save falls back to the thread
        ' principal's identity name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Shared Update"
    ''' <summary>
    ''' Builds a detached object from the arguments instead of loading the row. Every column is
    ''' written from the parameters, so each must carry the intended value, not just the changed
    ''' ones.
    ''' </summary>
    Public Shared Sub Update(varPk_MotivoJustificacaoFalta As Integer, varMotivo As String, varActivo As Boolean, varInovar As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New MotivoJustificacaoFaltum()

        item.Pk_MotivoJustificacaoFalta = varPk_MotivoJustificacaoFalta
        item.Motivo = varMotivo
        item.Activo = varActivo
        item.Inovar = varInovar
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Marking the object as not new makes Save issue an update for the row whose key was set
        ' from varPk_MotivoJustificacaoFalta, instead of an insert.
        item.IsNew = False

        ' The same user-name choice as Insert: the web request's user when a context exists,
        ' otherwise the thread principal.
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
    ''' Index 0 is the first column added in GetTableSchema. Each typed column property depends on
    ''' that insertion order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MotivoJustificacaoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property MotivoColumn() As TableSchema.TableColumn
        Get
            ' Position 1 is Motivo only while GetTableSchema adds it second.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property InovarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Positions 4 to 9 cover the audit columns in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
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
    ''' Holds the database column names used by every property accessor. A Visual Basic structure
    ''' must declare at least one instance member, and x meets that requirement while all the names
    ''' are Shared.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        ''' <summary>
        ''' Matches the uppercase PK_ spelling used in the schema, unlike the property name.
        ''' </summary>
        Public Shared Pk_MotivoJustificacaoFalta As String = "PK_MotivoJustificacaoFalta"
        Public Shared Motivo As String = "Motivo"
        Public Shared Activo As String = "Activo"
        Public Shared Inovar As String = "Inovar"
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
