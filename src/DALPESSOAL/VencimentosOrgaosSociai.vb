' Maps one row of the VencimentosOrgaosSociais table to an object using SubSonic's ActiveRecord
' base. The shared schema is built once by GetTableSchema and registered with the
' SubSonicProviderGalmelioPessoal provider. Every constructor, the Schema property and each typed
' column accessor passes through SetSQLProps first, so that schema exists before any column is
' read or written. Nullable columns are exposed as plain values paired with HasValue flags. Shared
' Insert and Update fill a fresh instance from arguments and save it under the current user name.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosOrgaosSociais table.
''' </summary>
<Serializable> _
Public Class VencimentosOrgaosSociai
    Inherits ActiveRecord(Of VencimentosOrgaosSociai)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema first because SetDefaults and the column properties resolve columns
    ''' through it, then marks the record as new so a later Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor this one skips SetDefaults, and with False it applies
    ''' no defaults at all, leaving every column as the base class starts it; the record is still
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
    ''' Single place the constructors use to apply the base class defaults, so the default-setting
    ''' step is shared rather than repeated.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key after the schema and defaults are set; MarkNew is not
    ''' called here, unlike the two constructors above.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column name and value; columnName must match a schema column name such
    ''' as those in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Kept as a separate shared entry point so every constructor and the Schema property trigger
    ''' the same one-time schema setup.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazily initialises the schema, so shared callers such as CreateQuery or the typed column
    ''' properties work even before any instance has been constructed.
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
    ''' Runs its body only while IsSchemaInitialized is false, so repeated calls from each
    ''' constructor do not rebuild or re-register the table.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("VencimentosOrgaosSociais", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkVencimentoOrgaoSocial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Auto-increment primary key, so Insert never sets it and Update must supply it to
            ' identify the row.
            colvarPkVencimentoOrgaoSocial.ColumnName = "PK_VencimentoOrgaoSocial"
            colvarPkVencimentoOrgaoSocial.DataType = DbType.Int32
            colvarPkVencimentoOrgaoSocial.MaxLength = 0
            colvarPkVencimentoOrgaoSocial.AutoIncrement = True
            colvarPkVencimentoOrgaoSocial.IsNullable = False
            colvarPkVencimentoOrgaoSocial.IsPrimaryKey = True
            colvarPkVencimentoOrgaoSocial.IsForeignKey = False
            colvarPkVencimentoOrgaoSocial.IsReadOnly = False
            schema.Columns.Add(colvarPkVencimentoOrgaoSocial)

            Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Declared with IsForeignKey False, so the schema records no relationship for this
            ' column even though the name suggests one.
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schema.Columns.Add(colvarFkVencimento)

            ' Stored as Double; both money-like columns below use the same type and are nullable.
            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.[Double]
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False
            schema.Columns.Add(colvarValorFixo)

            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.[Double]
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False
            schema.Columns.Add(colvarValorFixoR)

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
            ' AnsiString with MaxLength 250; the same shape is used for ModifiedBy and DeletedBy.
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

            ' The order of the Add calls above fixes column positions 0 to 9, which the typed
            ' column properties read by index, so reordering them would make those properties
            ' return the wrong column.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosOrgaosSociais", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema, going through Schema so the schema is
    ''' created on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Read as a non-nullable Integer, which is consistent with the primary key being declared not
    ''' nullable.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoOrgaoSocial")> _
    Public Property [Pk_VencimentoOrgaoSocial]() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.[Pk_VencimentoOrgaoSocial])
        End Get
        Set(ByVal value As Integer)
            SetColumnValue([Columns].[Pk_VencimentoOrgaoSocial], value)
        End Set
    End Property

    ''' <summary>
    ''' A database NULL is reported as 0, so a caller cannot tell NULL from a stored 0 here;
    ''' Fk_VencimentoHasValue makes that distinction.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property [Fk_Vencimento]() As Integer
        Get
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.[Fk_Vencimento])
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue([Columns].[Fk_Vencimento], value)
        End Set
    End Property
    ''' <summary>
    ''' True only when the column holds a non-NULL value, independent of the 0 substitute returned
    ''' by Fk_Vencimento.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_VencimentoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.[Fk_Vencimento]).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL; setting True writes 0 only when the column is currently
            ' NULL and otherwise leaves the existing value, so a stored 7 stays 7.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.[Fk_Vencimento])
            If Not value Then
                SetColumnValue([Columns].[Fk_Vencimento], Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue([Columns].[Fk_Vencimento], 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-to-0 substitution as Fk_Vencimento; use ValorFixoHasValue to detect NULL.
    ''' </summary>
    <XmlAttribute("ValorFixo")> _
    Public Property [ValorFixo]() As Double
        Get
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.[ValorFixo])
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue([Columns].[ValorFixo], value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [ValorFixoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.[ValorFixo]).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Example: with ValorFixo at 12.5, setting this True keeps 12.5, while setting it
            ' False stores NULL and the getter then returns 0.
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.[ValorFixo])
            If Not value Then
                SetColumnValue([Columns].[ValorFixo], Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue([Columns].[ValorFixo], 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern as ValorFixo, applied to the ValorFixoR column.
    ''' </summary>
    <XmlAttribute("ValorFixoR")> _
    Public Property [ValorFixoR]() As Double
        Get
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.[ValorFixoR])
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue([Columns].[ValorFixoR], value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [ValorFixoRHasValue]() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.[ValorFixoR]).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.[ValorFixoR])
            If Not value Then
                SetColumnValue([Columns].[ValorFixoR], Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue([Columns].[ValorFixoR], 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL date is reported as 1 January 1900 rather than DateTime.MinValue, so that date cannot
    ''' be told apart from NULL without CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn]() As DateTime
        Get
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.[CreatedOn])
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue([Columns].[CreatedOn], value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.[CreatedOn]).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Turning the flag on for a NULL column stores the same 1900-01-01 value the getter
            ' uses as its NULL substitute.
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.[CreatedOn])
            If Not value Then
                SetColumnValue([Columns].[CreatedOn], Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue([Columns].[CreatedOn], New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns need no HasValue pair because a String can itself be Nothing; the getter
    ''' returns whatever the column holds.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.[CreatedBy])
        End Get
        Set(ByVal value As String)
            SetColumnValue([Columns].[CreatedBy], value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 substitution as CreatedOn, with ModifiedOnHasValue as its NULL test.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As DateTime
        Get
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.[ModifiedOn])
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue([Columns].[ModifiedOn], value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.[ModifiedOn]).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.[ModifiedOn])
            If Not value Then
                SetColumnValue([Columns].[ModifiedOn], Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue([Columns].[ModifiedOn], New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.[ModifiedBy])
        End Get
        Set(ByVal value As String)
            SetColumnValue([Columns].[ModifiedBy], value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 substitution as CreatedOn, with DeletedOnHasValue as its NULL test.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property [DeletedOn]() As DateTime
        Get
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.[DeletedOn])
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue([Columns].[DeletedOn], value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [DeletedOnHasValue]() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.[DeletedOn]).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.[DeletedOn])
            If Not value Then
                SetColumnValue([Columns].[DeletedOn], Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue([Columns].[DeletedOn], New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property [DeletedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.[DeletedBy])
        End Get
        Set(ByVal value As String)
            SetColumnValue([Columns].[DeletedBy], value)
        End Set
    End Property

#End Region

#Region "Inserting, Updating and Deleting methods"

    ''' <summary>
    ''' Creates and saves a new row in one call; the key is left to the auto-increment column, and
    ''' since every parameter is a non-nullable value the nullable numeric and date columns always
    ''' receive a value rather than NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New VencimentosOrgaosSociai()

        item.Fk_Vencimento = varFk_Vencimento

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Passes Save the user name from the web request when running under ASP.NET, and otherwise
        ' from the current thread principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh object instead of loading the row, so every argument overwrites the stored
    ''' column, including CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoOrgaoSocial As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New VencimentosOrgaosSociai()

        ' The key identifies which row the save targets; a key with no matching row updates
        ' nothing.
        item.Pk_VencimentoOrgaoSocial = varPk_VencimentoOrgaoSocial

        item.Fk_Vencimento = varFk_Vencimento

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clears the new flag set by the constructor so Save issues an update instead of inserting
        ' a second row.
        item.IsNew = False

        ' Same user-name selection as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positional lookup that depends on the Add order in GetTableSchema; index 0 is the primary
    ''' key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoOrgaoSocialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            ' Index 2 corresponds to the third column added, ValorFixo.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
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
            ' Index 8 corresponds to DeletedOn, the ninth column added.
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
    ''' Holds the database column names as shared strings so the property getters and setters and
    ''' LoadByParam callers use one spelling per column.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field is
        ''' the only one; all the names are shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The value keeps the database casing PK_, which differs from the property and
        ''' XmlAttribute name Pk_; the getters and setters look columns up by this value.
        ''' </summary>
        Public Shared [Pk_VencimentoOrgaoSocial] As String = "PK_VencimentoOrgaoSocial"
        Public Shared [Fk_Vencimento] As String = "FK_Vencimento"
        Public Shared [ValorFixo] As String = "ValorFixo"
        Public Shared [ValorFixoR] As String = "ValorFixoR"
        Public Shared [CreatedOn] As String = "CreatedOn"
        Public Shared [CreatedBy] As String = "CreatedBy"
        Public Shared [ModifiedOn] As String = "ModifiedOn"
        Public Shared [ModifiedBy] As String = "ModifiedBy"
        Public Shared [DeletedOn] As String = "DeletedOn"
        Public Shared [DeletedBy] As String = "DeletedBy"

    End Structure

#End Region
End Class
End Namespace
