' Maps the VencimentosSubsidioDesemprego table to an active-record object, with a typed list class
' for sets of rows. One shared table schema is built lazily, either on the first construction or
' on the first access to Schema, and is registered with the named data provider so that later
' queries can resolve it. Instance properties read and write values through GetColumnValue and
' SetColumnValue, keyed by the name constants in the Columns structure. Nullable columns appear as
' a plain value plus a companion HasValue flag. The shared Insert and Update methods fill a fresh
' record from their arguments and save it under the current web or thread user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosSubsidioDesemprego class.
''' </summary>
<Serializable()> _
Partial Public Class VencimentosSubsidioDesempregoCollection
    Inherits ActiveList(Of VencimentosSubsidioDesemprego, VencimentosSubsidioDesempregoCollection)

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosSubsidioDesemprego table.
''' </summary>
<Serializable()> _
Public Class VencimentosSubsidioDesemprego
    Inherits ActiveRecord(Of VencimentosSubsidioDesemprego)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema before any column is touched, applies the schema defaults, then marks the
    ''' record as new so that the next Save inserts it instead of updating.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, database defaults are applied instead of SetDefaults. When
    ''' it is False, no defaults are applied at all, and the columns start unset before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives every constructor that loads a row the same default handling, so a row that is then
    ''' loaded overwrites these defaults with stored values.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. SetSQLProps must run first because loading
    ''' depends on the schema being present.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column name and value. columnName should be one of the Columns constants so
    ''' that it matches a ColumnName declared in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Safe to call repeatedly, because GetTableSchema does nothing once IsSchemaInitialized
    ''' reports true.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region


#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Rebuilds the schema when BaseSchema is still Nothing. This lets shared members such as
    ''' CreateQuery and the typed column properties work before any instance has been created.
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
    ''' Declares the columns in a fixed order, and the position of each Add call is the index the
    ''' typed column properties use: the key is 0 and DeletedBy is 9. Inserting or reordering a
    ''' column here shifts every one of those indices.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosSubsidioDesemprego", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_VencimentoSubsidioDesemprego As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_VencimentoSubsidioDesemprego.ColumnName = "PK_VencimentoSubsidioDesemprego"
            colvarPk_VencimentoSubsidioDesemprego.DataType = DbType.Int32
            colvarPk_VencimentoSubsidioDesemprego.MaxLength = 0
            ' An identity column, so the database assigns its value on insert, and Insert never
            ' sets it.
            colvarPk_VencimentoSubsidioDesemprego.AutoIncrement = True
            colvarPk_VencimentoSubsidioDesemprego.IsNullable = False
            colvarPk_VencimentoSubsidioDesemprego.IsPrimaryKey = True
            colvarPk_VencimentoSubsidioDesemprego.IsForeignKey = False
            colvarPk_VencimentoSubsidioDesemprego.IsReadOnly = False
            schema.Columns.Add(colvarPk_VencimentoSubsidioDesemprego)

            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            schema.Columns.Add(colvarFk_Vencimento)

            ' ValorFixo and ValorFixoR are nullable doubles, and their property getters turn a
            ' null into 0.
            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False
            schema.Columns.Add(colvarValorFixo)

            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.Double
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

            ' The three audit user columns are ANSI strings declared with a maximum length of 250
            ' characters.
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

            ' Stored before registration so that the Schema property and the typed column
            ' accessors see the finished table object.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosSubsidioDesemprego", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table. It goes through Schema, so it builds the schema first
    ''' if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The primary key is non-nullable, so it is read directly as Integer with no HasValue
    ''' companion.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoSubsidioDesemprego")> _
    Public Property Pk_VencimentoSubsidioDesemprego() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubsidioDesemprego)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoSubsidioDesemprego, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0, so 0 cannot tell a stored zero from a missing value;
    ''' Fk_VencimentoHasValue makes that distinction.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting this to False writes Nothing, making the column null. Setting it to True only writes
    ''' 0 when the column is currently null, so an existing value is kept. For example, a stored 5
    ''' stays 5 after True, becomes null after False, and then reads as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim nullableInt As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not value Then

                SetColumnValue(Columns.Fk_Vencimento, Nothing)

            ElseIf value And Not nullableInt.HasValue Then

                SetColumnValue(Columns.Fk_Vencimento, 0)

            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-to-0 read as Fk_Vencimento, so check ValorFixoHasValue before treating 0
    ''' as a real amount.
    ''' </summary>
    <XmlAttribute("ValorFixo")> _
    Public Property ValorFixo() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as Fk_VencimentoHasValue: False clears the column to null, and True
    ''' fills 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo).HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim nullableInt As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
            If Not value Then

                SetColumnValue(Columns.ValorFixo, Nothing)

            ElseIf value And Not nullableInt.HasValue Then

                SetColumnValue(Columns.ValorFixo, 0)

            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0, the same as ValorFixo.
    ''' </summary>
    <XmlAttribute("ValorFixoR")> _
    Public Property ValorFixoR() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as ValorFixoHasValue, applied to ValorFixoR.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoRHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR).HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim nullableInt As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
            If Not value Then

                SetColumnValue(Columns.ValorFixoR, Nothing)

            ElseIf value And Not nullableInt.HasValue Then

                SetColumnValue(Columns.ValorFixoR, 0)

            End If
        End Set
    End Property

    ''' <summary>
    ''' A null date returns the fixed placeholder built below, not DateTime.MinValue. Callers that
    ''' compare dates should consult CreatedOnHasValue to detect a missing value.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim nullableDate As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not nullableDate.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = nullableDate.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores the same placeholder the getter already returns. What
    ''' the getter shows stays the same, but HasValue turns true, and the placeholder is saved to
    ''' the database as a real value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim nullableInt As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then

                SetColumnValue(Columns.CreatedOn, Nothing)

            ElseIf value And Not nullableInt.HasValue Then

                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))

            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns need no HasValue companion because a null column comes back as Nothing.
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
    ''' Returns the same placeholder date as CreatedOn when the column is null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim nullableDate As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not nullableDate.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = nullableDate.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as CreatedOnHasValue, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim nullableInt As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then

                SetColumnValue(Columns.ModifiedOn, Nothing)

            ElseIf value And Not nullableInt.HasValue Then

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
    ''' Returns the same placeholder date as CreatedOn when the column is null, so
    ''' DeletedOnHasValue, not this value, tells whether a deletion date exists.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim result As DateTime
            Dim nullableDate As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not nullableDate.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = nullableDate.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as CreatedOnHasValue, applied to DeletedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim nullableInt As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then

                SetColumnValue(Columns.DeletedOn, Nothing)

            ElseIf value And Not nullableInt.HasValue Then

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


#Region "ObjectDataSource support"

    ''' <summary>
    ''' Uses the default constructor, so defaults apply and the record is marked new, then assigns
    ''' every column except the key and saves. The parameters are non-nullable, so each nullable
    ''' column is written with a concrete value and never null; for example, passing 0 for
    ''' varValorFixo stores 0.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As VencimentosSubsidioDesemprego = New VencimentosSubsidioDesemprego()
        item.Fk_Vencimento = varFk_Vencimento
        item.ValorFixo = varValorFixo
        item.ValorFixoR = varValorFixoR
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The name passed to Save comes from the web request user when an HTTP context exists, and
        ' otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a detached record instead of loading the row, sets the key, then clears IsNew so that
    ''' Save updates the row with that key. Every column is overwritten with the arguments, so
    ''' callers must pass the current values for any fields they are not changing.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoSubsidioDesemprego As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As VencimentosSubsidioDesemprego = New VencimentosSubsidioDesemprego()
        item.Pk_VencimentoSubsidioDesemprego = varPk_VencimentoSubsidioDesemprego
        item.Fk_Vencimento = varFk_Vencimento
        item.ValorFixo = varValorFixo
        item.ValorFixoR = varValorFixoR
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Without this line the record would stay marked new from the constructor, and Save would
        ' insert a duplicate row instead of updating.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column accessor returns the column by its position in GetTableSchema, so these
    ''' indices must follow the order of the Add calls there.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoSubsidioDesempregoColumn() As TableSchema.TableColumn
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
    ''' The name constants used by every property accessor. Each string must equal the ColumnName
    ''' declared in GetTableSchema, because GetColumnValue and SetColumnValue look columns up by
    ''' that name.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer
        Public Shared Pk_VencimentoSubsidioDesemprego As String = "PK_VencimentoSubsidioDesemprego"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared ValorFixoR As String = "ValorFixoR"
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
